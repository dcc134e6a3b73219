' Stand-in for the Jet engine's SQL and types: rewrites Jet SQL for SQLite and converts values
' between the program's .NET values and the SQLite storage of the declared column types.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB

    Friend Module JetSql

        ' Dates are stored as text in this form, so they sort and compare as text.
        Friend Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

        Private ReadOnly DateShape As New Regex("^\s*\d{1,4}[./-]\d{1,2}[./-]\d{1,4}(\s+\d{1,2}:\d{2}(:\d{2})?(\.\d+)?(\s*[^\d\s]{1,6})?)?\s*$")
        Private ReadOnly IsoShape As New Regex("^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}$")
        Private ReadOnly JetDate As New Regex("#([^#]+)#")
        Private ReadOnly YmdDate As New Regex("^\s*(\d{4})\D(\d{1,2})\D(\d{1,2})\s*$")
        Private ReadOnly IsoFormats As String() = {DateFormat, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss.FFFFFFF"}

        Friend Function DateText(d As Date) As String
            Return d.ToString(DateFormat, CultureInfo.InvariantCulture)
        End Function

        ' True when s is a whole date (with an optional time) as the program writes it: ISO, or the
        ' current culture's short date.
        Friend Function LooksLikeDate(s As String, ByRef d As Date) As Boolean
            If s Is Nothing OrElse Not DateShape.IsMatch(s) Then Return False
            Return ParseDate(s, d)
        End Function

        Private Function ParseDate(s As String, ByRef d As Date) As Boolean
            s = s.Trim()
            If Date.TryParseExact(s, IsoFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return True
            Return Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d)
        End Function

        Private Function ToDate(v As Object) As Date
            If TypeOf v Is Date Then Return v
            Dim d As Date
            If TypeOf v Is String AndAlso ParseDate(v, d) Then Return d
            Return CDate(v)
        End Function

        ' The kind of a declared column type of the schema (TEXT, LONG, SHORT, CURRENCY, DOUBLE,
        ' DATETIME, YESNO); "" for expressions.
        Friend Function Kind(declType As String) As String
            If String.IsNullOrEmpty(declType) Then Return ""
            Dim k = declType.Trim().ToUpperInvariant()
            Dim i = k.IndexOfAny({" "c, "("c})
            If i > 0 Then k = k.Substring(0, i)
            Return k
        End Function

        ' Jet reads a number written as text in the current culture, with or without its currency
        ' sign ("¤300.00", "$1,250.50", "300"); anything else is left as it is.
        Private Function ToNumber(v As Object) As Object
            Dim n As Decimal
            If Not TypeOf v Is String Then Return v
            If Decimal.TryParse(v, NumberStyles.Any, CultureInfo.CurrentCulture, n) Then Return n
            If Decimal.TryParse(Regex.Replace(v, "\p{Sc}", ""), NumberStyles.Any, CultureInfo.CurrentCulture, n) Then Return n
            Return v
        End Function

        Private Function Blank(v As Object) As Boolean
            Return TypeOf v Is String AndAlso CStr(v).Trim() = ""
        End Function

        ' A value as SQLite stores it in a column of the given kind. Nothing and DBNull become NULL,
        ' and so does an empty string for any column that is not text.
        Friend Function ToStorage(v As Object, k As String) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If k <> "TEXT" AndAlso Blank(v) Then Return DBNull.Value
            Dim d As Date
            Select Case k
                Case "TEXT"
                    If TypeOf v Is Date Then Return DateText(v)
                    If TypeOf v Is Boolean Then Return If(v, "True", "False")
                    Dim s = Convert.ToString(v, CultureInfo.CurrentCulture)
                    If LooksLikeDate(s, d) Then Return DateText(d)
                    Return s
                Case "LONG", "SHORT" : Return CLng(ToNumber(v))
                Case "CURRENCY" : Return CDbl(Math.Round(CDec(ToNumber(v)), 4))
                Case "DOUBLE" : Return CDbl(ToNumber(v))
                Case "DATETIME" : Return DateText(ToDate(v))
                Case "YESNO" : Return If(CBool(ToNumber(v)), 1L, 0L)
            End Select
            If TypeOf v Is Date Then Return DateText(v)
            If TypeOf v Is Boolean Then Return If(v, 1L, 0L)
            If TypeOf v Is Decimal Then Return CDbl(v)
            If TypeOf v Is String AndAlso LooksLikeDate(v, d) Then Return DateText(d)
            Return v
        End Function

        ' A stored value as the program reads it, typed by the column's declared type; expressions
        ' by their SQLite value (whole numbers as Integer where they fit, dates as Date).
        Friend Function FromStorage(v As Object, k As String) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            Try
                Select Case k
                    Case "TEXT"
                        If TypeOf v Is Date Then Return DateText(v)
                        If TypeOf v Is Double Then Return CDbl(v).ToString(CultureInfo.InvariantCulture)
                        Return v.ToString()
                    Case "LONG" : Return Whole(CLng(ToNumber(v)))
                    Case "SHORT" : Return CShort(ToNumber(v))
                    Case "CURRENCY" : Return CDec(ToNumber(v))
                    Case "DOUBLE" : Return CDbl(ToNumber(v))
                    Case "DATETIME" : Return ToDate(v)
                    Case "YESNO" : Return CBool(ToNumber(v))
                End Select
            Catch ex As Exception
                Return v
            End Try
            If TypeOf v Is Long Then Return Whole(v)
            If TypeOf v Is String AndAlso IsoShape.IsMatch(v) Then Return ToDate(v)
            Return v
        End Function

        Private Function Whole(l As Long) As Object
            If l >= Integer.MinValue AndAlso l <= Integer.MaxValue Then Return CInt(l)
            Return l
        End Function

        ' Jet SQL to SQLite: #date# literals, mid(), DELETE * FROM, qualified SET columns, the
        ' column named Index, and culture-formatted dates in quoted literals.
        Friend Function Translate(sqlText As String) As String
            Dim sb As New StringBuilder
            Dim isUpdate = Regex.IsMatch(sqlText, "^\s*update\b", RegexOptions.IgnoreCase)
            Dim i = 0
            While i < sqlText.Length
                Dim q = sqlText.IndexOf("'"c, i)
                If q < 0 Then q = sqlText.Length
                sb.Append(Code(sqlText.Substring(i, q - i), isUpdate))
                If q >= sqlText.Length Then Exit While
                ' A quoted literal, '' standing for one quote.
                Dim e = q + 1
                While e < sqlText.Length
                    If sqlText(e) = "'"c Then
                        If e + 1 < sqlText.Length AndAlso sqlText(e + 1) = "'"c Then e += 2 : Continue While
                        Exit While
                    End If
                    e += 1
                End While
                Dim lit = sqlText.Substring(q + 1, Math.Min(e, sqlText.Length) - q - 1)
                Dim d As Date
                If LooksLikeDate(lit, d) Then lit = DateText(d)
                sb.Append("'").Append(lit).Append(If(e < sqlText.Length, "'", ""))
                i = e + 1
            End While
            Return sb.ToString()
        End Function

        Private Function Code(s As String, isUpdate As Boolean) As String
            s = JetDate.Replace(s, AddressOf DateLiteral)
            s = Regex.Replace(s, "\bmid\s*\(", "substr(", RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "\bdelete\s*\*\s*from\b", "DELETE FROM", RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "(?<![\w""])index(?![\w""])", """Index""", RegexOptions.IgnoreCase)
            If isUpdate Then s = Regex.Replace(s, "(\bset\s+|,\s*)\w+\.(""?\w+""?\s*=)", "$1$2", RegexOptions.IgnoreCase)
            Return s
        End Function

        Private Function DateLiteral(m As Match) As String
            Dim ymd = YmdDate.Match(m.Groups(1).Value)
            Dim d As Date
            If ymd.Success Then
                d = New Date(CInt(ymd.Groups(1).Value), CInt(ymd.Groups(2).Value), CInt(ymd.Groups(3).Value))
            ElseIf Not ParseDate(m.Groups(1).Value, d) Then
                Return m.Value
            End If
            Return "'" & DateText(d) & "'"
        End Function

    End Module

    ' Jet's instr ignores case; this replaces SQLite's own instr(s, t).
    <SqliteFunction(Name:="instr", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class InstrFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If TypeOf args(0) Is DBNull OrElse TypeOf args(1) Is DBNull Then Return DBNull.Value
            Dim s = Convert.ToString(args(0), CultureInfo.InvariantCulture)
            Dim t = Convert.ToString(args(1), CultureInfo.InvariantCulture)
            Return CLng(s.IndexOf(t, StringComparison.OrdinalIgnoreCase) + 1)
        End Function
    End Class

    ' Jet stores a value written into a typed column as that type: jettype(value, kind), called by
    ' the triggers Database adds, turns quoted numbers and dates of SQL text and text parameters
    ' into their storage. A text that does not convert is kept.
    <SqliteFunction(Name:="jettype", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetTypeFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If Not TypeOf args(0) Is String Then Return args(0)
            Try
                Return ToStorage(args(0), CStr(args(1)))
            Catch ex As Exception
                Return args(0)
            End Try
        End Function
    End Class

    ' Jet's Month(date) on a stored date.
    <SqliteFunction(Name:="month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class MonthFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Dim v = FromStorage(args(0), "DATETIME")
            If TypeOf v Is Date Then Return CLng(CDate(v).Month)
            Return DBNull.Value
        End Function
    End Class

End Namespace
