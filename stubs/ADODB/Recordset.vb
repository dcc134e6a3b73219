' Stand-in for ADODB.Recordset, Fields and Field: Open reads all rows into memory; the rows of
' "select * from <table> ..." are written back to that table by rowid.
Imports System.Text.RegularExpressions

Namespace ADODB

    Public Class Field
        Private ReadOnly Rs As Recordset
        Private ReadOnly Index As Integer

        Friend Sub New(rs As Recordset, index As Integer)
            Me.Rs = rs
            Me.Index = index
        End Sub

        Public Property Value As Object
            Get
                Return Rs.GetValue(Index)
            End Get
            Set(value As Object)
                Rs.SetValue(Index, value)
            End Set
        End Property
    End Class

    Public Class Fields
        Private ReadOnly Rs As Recordset

        Friend Sub New(rs As Recordset)
            Me.Rs = rs
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Return New Field(Rs, Rs.Ordinal(Index))
            End Get
        End Property
    End Class

    Public Class Recordset
        Private Shared ReadOnly OneTable As New Regex("^\s*select\s+\*\s+from\s+(\w+)(?=\s+where\b|\s+order\b|\s*$)", RegexOptions.IgnoreCase)
        Public Property CursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer
        Private Conn As Connection
        Private Table As String          ' the table rows are written back to; Nothing if read-only
        Private Names As String()
        Private Kinds As String()
        Private Rows As List(Of Object())  ' each row's values, then its rowid
        Private Pos As Integer
        Private Deleted As Boolean       ' the current row was deleted; Pos already shows the next
        Private Pending As Object()      ' the row being edited or added
        Private PendingNew As Boolean
        Private Changed As Boolean()

        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Return Fields(Index)
            End Get
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Me)
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                ' The count of rows read is always given here, whatever the cursor, while ADO
                ' returns -1 for the server-side forward-only cursor that the defaults describe.
                Return OpenRows().Count
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                Return Pending Is Nothing AndAlso Pos >= OpenRows().Count
            End Get
        End Property

        Public ReadOnly Property State As Integer
            Get
                Return If(Rows Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        Public ReadOnly Property EditMode As EditModeEnum
            Get
                OpenRows()
                Return If(Pending Is Nothing, EditModeEnum.adEditNone, If(PendingNew, EditModeEnum.adEditAdd, EditModeEnum.adEditInProgress))
            End Get
        End Property

        Private Function OpenRows() As List(Of Object())
            If Rows Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            Return Rows
        End Function

        ''' <summary>
        ''' CursorType, LockType and Options are ignored in this stub. Any "select * from
        ''' &lt;table&gt;" result can be edited and scrolled both ways, unlike ADO, where the
        ''' default read-only lock rejects edits and a forward-only cursor rejects moving back.
        ''' </summary>
        Public Sub Open(Optional Source As Object = Nothing, Optional ActiveConnection As Object = Nothing, Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional Options As Integer = -1)
            If Rows IsNot Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
            Dim sqlText As String
            Dim args As List(Of Object) = Nothing
            If TypeOf Source Is Command Then
                Dim cmd As Command = Source
                Conn = cmd.ActiveConnection
                sqlText = cmd.CommandText
                args = cmd.Parameters.Bound()
            Else
                Conn = TryCast(ActiveConnection, Connection)
                sqlText = CStr(Source)
            End If
            If Conn Is Nothing Then Throw New InvalidOperationException("The connection cannot be used to perform this operation.")
            Dim m = OneTable.Match(sqlText)
            Table = If(m.Success, m.Groups(1).Value, Nothing)
            If m.Success Then sqlText = sqlText.Substring(0, sqlText.IndexOf("*"c)) & "*, rowid" & sqlText.Substring(sqlText.IndexOf("*"c) + 1)
            Dim n As Integer
            Dim list As New List(Of Object())
            Using cmd = Conn.OpenDb().NewCommand(Translate(sqlText), args), r = cmd.ExecuteReader()
                n = r.FieldCount - If(Table Is Nothing, 0, 1)
                ReDim Names(n - 1), Kinds(n - 1)
                For i = 0 To n - 1
                    Names(i) = r.GetName(i)
                    Kinds(i) = Kind(r.GetDataTypeName(i))
                Next
                While r.Read()
                    Dim row(n) As Object
                    For i = 0 To n - 1
                        row(i) = FromStorage(Raw(r, i, Kinds(i)), Kinds(i))
                    Next
                    If Table IsNot Nothing Then row(n) = r.GetInt64(n)
                    list.Add(row)
                End While
            End Using
            Rows = list
            Pos = 0
            Deleted = False
            Pending = Nothing
            Conn.Recordsets.Add(Me)
        End Sub

        ' Mono's reader converts by the declared type: it fails on a DATETIME it cannot parse, and
        ' reads a text in a numeric column as the number it starts with (GetDouble fails on a text);
        ' such a text is then read as it is (and anything else unreadable as Null).
        Private Shared Function Raw(r As Mono.Data.Sqlite.SqliteDataReader, i As Integer, k As String) As Object
            Try
                If k <> "" AndAlso k <> "TEXT" AndAlso k <> "DATETIME" AndAlso Not r.IsDBNull(i) Then r.GetDouble(i)
                Return r.GetValue(i)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException
                Try
                    Dim buf(255) As Char
                    Return New String(buf, 0, CInt(r.GetChars(i, 0, buf, 0, buf.Length)))
                Catch ex2 As InvalidCastException
                    Return DBNull.Value
                End Try
            End Try
        End Function

        Public Sub Close()
            OpenRows()
            Rows = Nothing
            Pending = Nothing
            Conn.Recordsets.Remove(Me)
        End Sub

        Friend Function Ordinal(index As Object) As Integer
            OpenRows()
            If TypeOf index Is String Then
                For i = 0 To Names.Length - 1
                    If String.Equals(Names(i), index, StringComparison.OrdinalIgnoreCase) Then Return i
                Next
            ElseIf index IsNot Nothing AndAlso IsNumeric(index) AndAlso CInt(index) >= 0 AndAlso CInt(index) < Names.Length Then
                Return CInt(index)
            End If
            Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal: " & CStr(index))
        End Function

        Private Function Current() As Object()
            If Pending IsNot Nothing Then Return Pending
            If Deleted OrElse Pos < 0 OrElse Pos >= OpenRows().Count Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
            Return Rows(Pos)
        End Function

        Friend Function GetValue(i As Integer) As Object
            Return Current()(i)
        End Function

        Friend Sub SetValue(i As Integer, value As Object)
            If Table Is Nothing Then Throw New InvalidOperationException("Current Recordset does not support updating.")
            If Pending Is Nothing Then
                Pending = CType(Current().Clone(), Object())
                PendingNew = False
                ReDim Changed(Names.Length - 1)
            End If
            Pending(i) = FromStorage(ToStorage(value, Kinds(i)), Kinds(i))
            Changed(i) = True
        End Sub

        ' Writes the row being edited or added.
        Private Sub Save()
            If Pending Is Nothing Then Return
            Dim row = Pending
            Pending = Nothing
            Dim cols As New List(Of String)
            Dim args As New List(Of Object)
            For i = 0 To Names.Length - 1
                If Changed(i) Then
                    cols.Add("""" & Names(i) & """")
                    args.Add(ToStorage(row(i), Kinds(i)))
                End If
            Next
            Dim db = Conn.OpenDb()
            If PendingNew Then
                If cols.Count = 0 Then
                    db.Write(Conn, "INSERT INTO " & Table & " DEFAULT VALUES")
                Else
                    db.Write(Conn, "INSERT INTO " & Table & " (" & String.Join(", ", cols) & ") VALUES (" & String.Join(", ", cols.Select(Function(c) "?")) & ")", args)
                End If
                Using cmd = db.NewCommand("SELECT last_insert_rowid()", Nothing)
                    row(Names.Length) = CLng(cmd.ExecuteScalar())
                End Using
                Rows.Add(row)
                Pos = Rows.Count - 1
                Deleted = False
            ElseIf cols.Count > 0 Then
                args.Add(row(Names.Length))
                db.Write(Conn, "UPDATE " & Table & " SET " & String.Join(", ", cols.Select(Function(c) c & " = ?")) & " WHERE rowid = ?", args)
                Rows(Pos) = row
            End If
        End Sub

        ''' <summary>
        ''' FieldList and Values are ignored, so the new row starts all Null, unlike ADO, which
        ''' fills those fields at once.
        ''' </summary>
        Public Sub AddNew(Optional FieldList As Object = Nothing, Optional Values As Object = Nothing)
            If Table Is Nothing Then OpenRows() : Throw New InvalidOperationException("Current Recordset does not support updating.")
            Save()
            Pending = New Object(Names.Length) {}
            For i = 0 To Names.Length - 1
                Pending(i) = DBNull.Value
            Next
            PendingNew = True
            ReDim Changed(Names.Length - 1)
        End Sub

        ''' <summary>
        ''' Fields and Values are ignored here, while ADO sets those fields before saving.
        ''' </summary>
        Public Sub Update(Optional Fields As Object = Nothing, Optional Values As Object = Nothing)
            OpenRows()
            Save()
        End Sub

        Public Sub CancelUpdate()
            OpenRows()
            Pending = Nothing
        End Sub

        ''' <summary>
        ''' AffectRecords is ignored and only the current row is deleted, unlike ADO, where
        ''' adAffectGroup deletes every row that passes the Filter.
        ''' </summary>
        Public Sub Delete(Optional AffectRecords As Integer = 1)
            If Table Is Nothing Then OpenRows() : Throw New InvalidOperationException("Current Recordset does not support updating.")
            If Pending IsNot Nothing AndAlso PendingNew Then Pending = Nothing : Return
            Pending = Nothing
            Dim row = Current()
            Conn.OpenDb().Write(Conn, "DELETE FROM " & Table & " WHERE rowid = ?", {row(Names.Length)})
            Rows.RemoveAt(Pos)
            Deleted = True
        End Sub

        Private Sub Move(target As Integer)
            Save()
            If target < -1 OrElse target > OpenRows().Count Then Throw New InvalidOperationException("Either BOF or EOF is True.")
            Deleted = False
            Pos = target
        End Sub

        Public Sub MoveFirst()
            Save()
            Move(If(OpenRows().Count = 0, -2, 0))
        End Sub

        Public Sub MoveLast()
            Save()
            Move(If(OpenRows().Count = 0, -2, Rows.Count - 1))
        End Sub

        Public Sub MoveNext()
            Save()
            Move(If(Deleted, Pos, Pos + 1))
        End Sub

        Public Sub MovePrevious()
            Save()
            Move(Pos - 1)
        End Sub

        Public Function Clone(Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified) As Recordset
            Dim copy = CType(MemberwiseClone(), Recordset)
            ' The clone gets its own copy of the row list, so rows added, deleted or edited
            ' through one recordset are not seen by the other, unlike ADO, whose clones share one
            ' set of data.
            copy.Rows = New List(Of Object())(OpenRows())
            copy.Pending = Nothing
            copy.Pos = 0
            copy.Deleted = False
            Conn.Recordsets.Add(copy)
            Return copy
        End Function
    End Class

End Namespace
