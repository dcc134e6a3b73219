' Stand-in for Microsoft.Office.Interop.Excel: an Excel that lives in this process and keeps its workbooks as .xls files read and written with NPOI (HSSF).
Imports System.Collections.Generic
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Microsoft.Office.Core
    ' Imported by DocList_Frm.vb; no type of it is used.
    Friend Module CoreNamespace
    End Module
End Namespace

Namespace Microsoft.Office
    ' Imported by Control_Frm.vb; no type of it is used.
    Friend Module OfficeNamespace
    End Module
End Namespace

Namespace Microsoft.Office.Interop.Excel

    Public Enum Constants
        xlNone = -4142
        xlFormats = -4122
        xlPasteFormats = -4122
    End Enum

    Public Enum XlWindowState
        xlMaximized = -4137
        xlMinimized = -4140
        xlNormal = -4143
    End Enum

    Public Enum XlFixedFormatType
        xlTypePDF = 0
        xlTypeXPS = 1
    End Enum

    Public Enum XlFixedFormatQuality
        xlQualityStandard = 0
        xlQualityMinimum = 1
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
        xlShared = 2
        xlExclusive = 3
    End Enum

    ''' <summary>Excel itself. There is no window: showing it writes the changed workbooks to files and prints their paths.</summary>
    Public Class Application
        Private ReadOnly _Workbooks As New Workbooks
        Private _Visible As Boolean

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _Workbooks
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return _Visible
            End Get
            Set(value As Boolean)
                _Visible = value
                If value Then
                    For Each Book As Workbook In _Workbooks.List
                        Book.Show()
                    Next
                End If
            End Set
        End Property

        Public Property UserControl As Boolean
        Public Property WindowState As XlWindowState = XlWindowState.xlNormal

        ''' <summary>No window handle: Excel runs inside this process.</summary>
        Public ReadOnly Property Hwnd As Integer
            Get
                Return 0
            End Get
        End Property

        ''' <summary>
        ''' Quit only drops every workbook, unsaved changes included, with no prompt, where Excel
        ''' asks about unsaved work when alerts are on.
        ''' </summary>
        Public Sub Quit()
            _Workbooks.List.Clear()
            _Visible = False
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Friend ReadOnly List As New List(Of Workbook)
        Private Shared BookCount As Integer

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ''' <summary>A new workbook: empty with one sheet, or a copy of the template file.</summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim Book As Workbook
            BookCount += 1
            If Template Is Nothing OrElse TypeOf Template Is System.Reflection.Missing Then
                Dim Empty As New HSSFWorkbook
                Empty.CreateSheet("Sheet1")
                Book = New Workbook(Empty, "", "Book" & BookCount)
            Else
                ' Templates, like files given to Open, are read as .xls (BIFF8) only, so an .xlsx
                ' fails in HSSFWorkbook, where Excel would open it.
                Book = New Workbook(ReadBook(CStr(Template)), "", Path.GetFileNameWithoutExtension(LocalPath(CStr(Template))) & BookCount)
            End If
            Book.Owner = Me
            List.Add(Book)
            Return Book
        End Function

        Public Function Open(Filename As String, Optional UpdateLinks As Object = Nothing, Optional [ReadOnly] As Object = Nothing, Optional Format As Object = Nothing,
                             Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing, Optional IgnoreReadOnlyRecommended As Object = Nothing,
                             Optional Origin As Object = Nothing, Optional Delimiter As Object = Nothing, Optional Editable As Object = Nothing, Optional Notify As Object = Nothing,
                             Optional Converter As Object = Nothing, Optional AddToMru As Object = Nothing, Optional Local As Object = Nothing, Optional CorruptLoad As Object = Nothing) As Workbook
            ' Passwords, UpdateLinks, Format and the other options are ignored; only a Boolean
            ' ReadOnly is kept.
            Dim FullName As String = Path.GetFullPath(LocalPath(Filename))
            Dim Book As New Workbook(ReadBook(FullName), FullName, Path.GetFileName(FullName))
            Book.IsReadOnly = TypeOf [ReadOnly] Is Boolean AndAlso CBool([ReadOnly])
            Book.Owner = Me
            List.Add(Book)
            Return Book
        End Function

        Private Shared Function ReadBook(FileName As String) As HSSFWorkbook
            Using Stream As New FileStream(LocalPath(FileName), FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Return New HSSFWorkbook(Stream)
            End Using
        End Function

        ''' <summary>Windows paths written with "\" are turned into this system's paths.</summary>
        Friend Shared Function LocalPath(FileName As String) As String
            If Path.DirectorySeparatorChar = "\"c Then Return FileName
            Return FileName.Replace("\"c, Path.DirectorySeparatorChar)
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly Book As HSSFWorkbook
        Friend FullName As String
        Friend Name As String
        Friend IsReadOnly As Boolean
        Friend Dirty As Boolean
        Friend Owner As Workbooks
        Private ShownPath As String
        Private Shared ShownCount As Integer
        Private ReadOnly _Worksheets As Sheets
        Private ReadOnly Styles As New Dictionary(Of String, ICellStyle)

        Friend Sub New(Book As HSSFWorkbook, FullName As String, Name As String)
            Me.Book = Book
            Me.FullName = FullName
            Me.Name = Name
            _Worksheets = New Sheets(Me)
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return _Worksheets
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return _Worksheets(Book.ActiveSheetIndex + 1)
            End Get
        End Property

        Public Sub SaveAs(Optional Filename As Object = Nothing, Optional FileFormat As Object = Nothing, Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing,
                          Optional ReadOnlyRecommended As Object = Nothing, Optional CreateBackup As Object = Nothing, Optional AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange,
                          Optional ConflictResolution As Object = Nothing, Optional AddToMru As Object = Nothing, Optional TextCodepage As Object = Nothing,
                          Optional TextVisualLayout As Object = Nothing, Optional Local As Object = Nothing)
            ' FileFormat, passwords and AccessMode are ignored, so the workbook is always written
            ' as .xls whatever name or format is asked for.
            If Filename Is Nothing OrElse TypeOf Filename Is System.Reflection.Missing Then Filename = Name & ".xls"
            FullName = Path.GetFullPath(Workbooks.LocalPath(CStr(Filename)))
            Name = Path.GetFileName(FullName)
            IsReadOnly = False
            WriteTo(FullName)
        End Sub

        ''' <summary>Writes the active sheet's filled cells as plain text pages of a PDF.</summary>
        Public Sub ExportAsFixedFormat(Type As XlFixedFormatType, Optional Filename As Object = Nothing, Optional Quality As Object = Nothing, Optional IncludeDocProperties As Object = Nothing,
                                       Optional IgnorePrintAreas As Object = Nothing, Optional From As Object = Nothing, Optional [To] As Object = Nothing,
                                       Optional OpenAfterPublish As Object = Nothing, Optional FixedFormatExtClassPtr As Object = Nothing)
            ' Type is ignored, so an XPS request also writes a PDF. Quality, From, To and print
            ' areas have no effect, and OpenAfterPublish only prints the path instead of opening a
            ' viewer.
            If Filename Is Nothing OrElse TypeOf Filename Is System.Reflection.Missing Then Filename = Path.ChangeExtension(If(FullName = "", Name, FullName), ".pdf")
            Dim PdfPath As String = Path.GetFullPath(Workbooks.LocalPath(CStr(Filename)))
            SheetPdf.Write(Book.GetSheetAt(Book.ActiveSheetIndex), PdfPath)
            If TypeOf OpenAfterPublish Is Boolean AndAlso CBool(OpenAfterPublish) Then Console.WriteLine("Excel: PDF published at " & PdfPath)
        End Sub

        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing, Optional RouteWorkbook As Object = Nothing)
            ' Without a Boolean SaveChanges, changes are dropped silently, where Excel asks. With
            ' SaveChanges True and no Filename, a new or read-only workbook is closed without
            ' being written, where Excel asks for a name.
            If TypeOf SaveChanges Is Boolean AndAlso CBool(SaveChanges) Then
                If TypeOf Filename Is String Then
                    SaveAs(Filename)
                ElseIf FullName <> "" And Not IsReadOnly Then
                    WriteTo(FullName)
                End If
            End If
            If Owner IsNot Nothing Then Owner.List.Remove(Me)
        End Sub

        Private Sub WriteTo(FileName As String)
            Using Stream As New FileStream(FileName, FileMode.Create, FileAccess.Write)
                Book.Write(Stream)
            End Using
            Dirty = False
        End Sub

        ''' <summary>Stands for the workbook being shown: one with no file of its own, or with changes, is saved under the temp folder.</summary>
        Friend Sub Show()
            If (FullName = "" And ShownPath Is Nothing) Or Dirty Then
                If ShownPath Is Nothing Or ShownPath = FullName Then
                    ShownCount += 1
                    ShownPath = Path.Combine(Path.GetTempPath(), Path.GetFileNameWithoutExtension(Name) & If(FullName = "", "", " (" & ShownCount & ")") & ".xls")
                End If
                WriteTo(ShownPath)
                Console.WriteLine("Excel: workbook shown at " & ShownPath)
            ElseIf ShownPath Is Nothing Then
                ShownPath = FullName
                Console.WriteLine("Excel: workbook shown at " & FullName)
            End If
        End Sub

        ''' <summary>A style like BaseStyle with bold and/or number format changed (Nothing leaves it).</summary>
        Friend Function StyleWith(BaseStyle As ICellStyle, Bold As Object, Format As String) As ICellStyle
            Dim Key As String = BaseStyle.Index & "|" & CStr(Bold) & "|" & Format
            Dim Style As ICellStyle = Nothing
            If Styles.TryGetValue(Key, Style) Then Return Style
            Style = Book.CreateCellStyle()
            Style.CloneStyleFrom(BaseStyle)
            If Bold IsNot Nothing Then
                Dim BaseFont As IFont = BaseStyle.GetFont(Book)
                Dim NewFont As IFont = Book.CreateFont()
                NewFont.FontName = BaseFont.FontName
                NewFont.FontHeight = BaseFont.FontHeight
                NewFont.Color = BaseFont.Color
                NewFont.IsItalic = BaseFont.IsItalic
                NewFont.Underline = BaseFont.Underline
                NewFont.IsBold = CBool(Bold)
                Style.SetFont(NewFont)
            End If
            If Format IsNot Nothing Then Style.DataFormat = Book.CreateDataFormat().GetFormat(Format)
            Styles(Key) = Style
            Return Style
        End Function
    End Class

    Public Class Sheets
        Private ReadOnly Parent As Workbook
        Private ReadOnly Made As New Dictionary(Of Integer, Worksheet)

        Friend Sub New(Parent As Workbook)
            Me.Parent = Parent
        End Sub

        ''' <summary>A sheet by number (from 1) or by name.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                Dim i As Integer
                If TypeOf Index Is String Then
                    i = Parent.Book.GetSheetIndex(CStr(Index))
                Else
                    i = CInt(Index) - 1
                End If
                ' An unknown name or number raises ArgumentOutOfRangeException here, whereas the
                ' interop Sheets collection throws a COMException.
                If i < 0 Or i >= Parent.Book.NumberOfSheets Then Throw New ArgumentOutOfRangeException("Index")
                If Not Made.ContainsKey(i) Then Made(i) = New Worksheet(Parent, Parent.Book.GetSheetAt(i))
                Return Made(i)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Parent.Book.NumberOfSheets
            End Get
        End Property
    End Class

    Public Class Worksheet
        Friend ReadOnly Parent As Workbook
        Friend ReadOnly Sheet As ISheet

        Friend Sub New(Parent As Workbook, Sheet As ISheet)
            Me.Parent = Parent
            Me.Sheet = Sheet
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, Range.MaxRow, Range.MaxColumn, Range.Kinds.Cells)
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, 1, 1, Range.MaxRow, Range.MaxColumn, Range.Kinds.Rows)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, 1, 1, Range.MaxRow, Range.MaxColumn, Range.Kinds.Columns)
            End Get
        End Property
    End Class

    ''' <summary>A block of cells (rows R1-R2, columns C1-C2, from 1) of a sheet.</summary>
    Public Class Range
        Friend Const MaxRow As Integer = 65536
        Friend Const MaxColumn As Integer = 256
        Friend Enum Kinds
            Cells
            Rows
            Columns
        End Enum
        ' What the last Copy put on the clipboard.
        Private Shared Clipboard As Range

        Private ReadOnly Parent As Worksheet
        Private ReadOnly R1, C1, R2, C2 As Integer
        Private ReadOnly Kind As Kinds

        Friend Sub New(Parent As Worksheet, R1 As Integer, C1 As Integer, R2 As Integer, C2 As Integer, Kind As Kinds)
            Me.Parent = Parent
            Me.R1 = R1 : Me.C1 = C1 : Me.R2 = R2 : Me.C2 = C2
            Me.Kind = Kind
        End Sub

        ''' <summary>Cells(row, column); Rows(n) and Columns(n) give whole rows and columns.</summary>
        Default Public ReadOnly Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Dim r As Integer = CInt(RowIndex)
                If ColumnIndex IsNot Nothing AndAlso Not TypeOf ColumnIndex Is System.Reflection.Missing Then
                    Dim c As Integer = CInt(ColumnIndex)
                    Return New Range(Parent, R1 + r - 1, C1 + c - 1, R1 + r - 1, C1 + c - 1, Kinds.Cells)
                End If
                Select Case Kind
                    Case Kinds.Rows
                        Return New Range(Parent, R1 + r - 1, C1, R1 + r - 1, C2, Kinds.Rows)
                    Case Kinds.Columns
                        Return New Range(Parent, R1, C1 + r - 1, R2, C1 + r - 1, Kinds.Columns)
                    Case Else
                        Dim Width As Integer = C2 - C1 + 1
                        Return New Range(Parent, R1 + (r - 1) \ Width, C1 + (r - 1) Mod Width, R1 + (r - 1) \ Width, C1 + (r - 1) Mod Width, Kinds.Cells)
                End Select
            End Get
        End Property

        ''' <summary>The top left cell's value: Double, String, Boolean, Date, or Nothing when empty.</summary>
        Public Property Value As Object
            Get
                ' For a block, only the top-left cell is read, whereas Excel returns a
                ' two-dimensional array. Error cells give Nothing rather than Excel's error codes.
                Dim Cell As ICell = GetCell(R1, C1, False)
                If Cell Is Nothing Then Return Nothing
                Dim CellType As CellType = Cell.CellType
                If CellType = CellType.Formula Then CellType = Cell.CachedFormulaResultType
                Select Case CellType
                    Case CellType.Numeric
                        If DateUtil.IsCellDateFormatted(Cell) Then Return Cell.DateCellValue
                        Return Cell.NumericCellValue
                    Case CellType.String
                        If Cell.StringCellValue = "" Then Return Nothing
                        Return Cell.StringCellValue
                    Case CellType.Boolean
                        Return Cell.BooleanCellValue
                    Case Else
                        Return Nothing
                End Select
            End Get
            Set(value As Object)
                Dim Cell As ICell = GetCell(R1, C1, True)
                ' Only the top-left cell is written, even for a block that Excel would fill
                ' entirely. A string that looks like a number stays text, whereas Excel converts
                ' it.
                If value Is Nothing OrElse TypeOf value Is DBNull OrElse (TypeOf value Is String AndAlso CStr(value) = "") Then
                    Cell.SetBlank()
                ElseIf TypeOf value Is Boolean Then
                    Cell.SetCellValue(CBool(value))
                ElseIf TypeOf value Is Date Then
                    Cell.SetCellValue(CDate(value))
                    If Not DateUtil.IsCellDateFormatted(Cell) Then Cell.CellStyle = Parent.Parent.StyleWith(Cell.CellStyle, Nothing, "m/d/yyyy")
                ElseIf TypeOf value Is String Then
                    Cell.SetCellValue(CStr(value))
                ElseIf IsNumeric(value) Then
                    Cell.SetCellValue(CDbl(value))
                Else
                    Cell.SetCellValue(value.ToString)
                End If
                Parent.Parent.Dirty = True
            End Set
        End Property

        Public ReadOnly Property Font As RangeFont
            Get
                Return New RangeFont(Me)
            End Get
        End Property

        Public Property NumberFormat As Object
            Get
                Dim Cell As ICell = GetCell(R1, C1, False)
                If Cell Is Nothing Then Return "General"
                Return Cell.CellStyle.GetDataFormatString()
            End Get
            Set(value As Object)
                Restyle(Nothing, CStr(value))
            End Set
        End Property

        ''' <summary>Sets bold and/or number format on every cell of the range.</summary>
        Friend Sub Restyle(Bold As Object, Format As String)
            ' Over a block, only cells that already exist are restyled, so empty cells keep no
            ' format. Excel formats every cell of the range.
            For Each Cell As ICell In CellList()
                Cell.CellStyle = Parent.Parent.StyleWith(Cell.CellStyle, Bold, Format)
            Next
            Parent.Parent.Dirty = True
        End Sub

        Friend ReadOnly Property IsBold As Boolean
            Get
                Dim Cell As ICell = GetCell(R1, C1, False)
                Return Cell IsNot Nothing AndAlso Cell.CellStyle.GetFont(Parent.Parent.Book).IsBold
            End Get
        End Property

        Public Function [Select]() As Object
            Return True
        End Function

        ''' <summary>Pushes the rows from R1 down by the range's height.</summary>
        Public Function Insert(Optional Shift As Object = Nothing, Optional CopyOrigin As Object = Nothing) As Object
            ' Shift and CopyOrigin are ignored: rows are always shifted down, even for a Columns
            ' range. The new rows take no formats from above, as Excel's do by default.
            If R1 - 1 <= Parent.Sheet.LastRowNum Then Parent.Sheet.ShiftRows(R1 - 1, Parent.Sheet.LastRowNum, R2 - R1 + 1)
            Parent.Parent.Dirty = True
            Return True
        End Function

        Public Function Copy(Optional Destination As Object = Nothing) As Object
            ' Copy only remembers the range in a shared field, leaving the system clipboard and
            ' any Destination untouched; Excel copies straight into Destination when one is given.
            Clipboard = Me
            Return True
        End Function

        ''' <summary>Pastes the copied cells' formats (xlFormats, xlPasteFormats) or also their values (any other Paste).</summary>
        Public Function PasteSpecial(Optional Paste As Object = Nothing, Optional Operation As Object = Nothing, Optional SkipBlanks As Object = Nothing, Optional Transpose As Object = Nothing) As Object
            If Clipboard Is Nothing Then Return False
            ' Only xlFormats pastes formats alone; any other Paste, xlPasteValues included, copies
            ' styles as well as values. Operation, SkipBlanks and Transpose are ignored, and cells
            ' missing from the copied block are skipped rather than cleared.
            Dim FormatsOnly As Boolean = Paste IsNot Nothing AndAlso IsNumeric(Paste) AndAlso CInt(Paste) = Constants.xlFormats
            For Each Source As ICell In Clipboard.CellList()
                Dim Target As ICell = GetCell(R1 + Source.RowIndex + 1 - Clipboard.R1, C1 + Source.ColumnIndex + 1 - Clipboard.C1, True)
                If Source.Sheet.Workbook Is Target.Sheet.Workbook Then
                    Target.CellStyle = Source.CellStyle
                Else
                    Dim Style As ICellStyle = Target.Sheet.Workbook.CreateCellStyle()
                    Style.CloneStyleFrom(Source.CellStyle)
                    Target.CellStyle = Style
                End If
                If Not FormatsOnly Then
                    Dim Into As New Range(Parent, Target.RowIndex + 1, Target.ColumnIndex + 1, Target.RowIndex + 1, Target.ColumnIndex + 1, Kinds.Cells)
                    Into.Value = New Range(Clipboard.Parent, Source.RowIndex + 1, Source.ColumnIndex + 1, Source.RowIndex + 1, Source.ColumnIndex + 1, Kinds.Cells).Value
                End If
            Next
            Parent.Parent.Dirty = True
            Return True
        End Function

        ''' <summary>Widens each column to its longest shown text; rows keep their height.</summary>
        Public Function AutoFit() As Object
            ' Widths are estimated from character counts, with bold text counted 10% wider, rather
            ' than measured from the rendered font as Excel does.
            If Kind = Kinds.Rows Then Return True
            Dim Widths As New Dictionary(Of Integer, Integer)
            Dim Shown As New DataFormatter
            For Each Cell As ICell In CellList()
                Dim Chars As Integer = Shown.FormatCellValue(Cell).Length
                If Cell.CellStyle.GetFont(Parent.Parent.Book).IsBold Then Chars = CInt(Chars * 1.1)
                If Not Widths.ContainsKey(Cell.ColumnIndex) OrElse Widths(Cell.ColumnIndex) < Chars Then Widths(Cell.ColumnIndex) = Chars
            Next
            For Each Column As Integer In Widths.Keys
                If Widths(Column) > 0 Then Parent.Sheet.SetColumnWidth(Column, Math.Min(255, Widths(Column) + 2) * 256)
            Next
            Parent.Parent.Dirty = True
            Return True
        End Function

        ' The cell at row r, column c (from 1); made when Create is set.
        Private Function GetCell(r As Integer, c As Integer, Create As Boolean) As ICell
            Dim Row As IRow = Parent.Sheet.GetRow(r - 1)
            If Row Is Nothing Then
                If Not Create Then Return Nothing
                Row = Parent.Sheet.CreateRow(r - 1)
            End If
            Dim Cell As ICell = Row.GetCell(c - 1)
            If Cell Is Nothing And Create Then Cell = Row.CreateCell(c - 1)
            Return Cell
        End Function

        ' The range's cells: a single cell is made if missing; a larger range gives the cells that exist.
        Private Function CellList() As List(Of ICell)
            Dim List As New List(Of ICell)
            If R1 = R2 And C1 = C2 Then
                List.Add(GetCell(R1, C1, True))
                Return List
            End If
            For r As Integer = R1 To Math.Min(R2, Parent.Sheet.LastRowNum + 1)
                Dim Row As IRow = Parent.Sheet.GetRow(r - 1)
                If Row Is Nothing Then Continue For
                For c As Integer = C1 To Math.Min(C2, CInt(Row.LastCellNum))
                    Dim Cell As ICell = Row.GetCell(c - 1)
                    If Cell IsNot Nothing Then List.Add(Cell)
                Next
            Next
            Return List
        End Function
    End Class

    ''' <summary>Range.Font (named so because the program's own code uses the name Font).</summary>
    Public Class RangeFont
        Private ReadOnly Cells As Range

        Friend Sub New(Cells As Range)
            Me.Cells = Cells
        End Sub

        Public Property Bold As Object
            Get
                Return Cells.IsBold
            End Get
            Set(value As Object)
                Cells.Restyle(CBool(value), Nothing)
            End Set
        End Property
    End Class

    ''' <summary>A minimal PDF of a sheet's filled cells: Helvetica text placed by column, A4 pages.</summary>
    Friend Module SheetPdf
        Private Const PageWidth As Integer = 595, PageHeight As Integer = 842, Margin As Integer = 36

        Friend Sub Write(Sheet As ISheet, FileName As String)
            Dim Shown As New DataFormatter
            Dim LastColumn As Integer = 0, FirstRow As Integer = -1, LastRow As Integer = -1
            For r As Integer = 0 To Sheet.LastRowNum
                Dim Row As IRow = Sheet.GetRow(r)
                If Row Is Nothing Then Continue For
                For Each Cell As ICell In Row.Cells
                    If Shown.FormatCellValue(Cell).Trim <> "" Then
                        If FirstRow < 0 Then FirstRow = r
                        LastRow = r
                        LastColumn = Math.Max(LastColumn, Cell.ColumnIndex)
                    End If
                Next
            Next
            ' Column edges in points at 10 pt, then scaled to fit the page width.
            Dim Edges(LastColumn + 1) As Double
            For c As Integer = 0 To LastColumn
                Edges(c + 1) = Edges(c) + Sheet.GetColumnWidth(c) / 256.0 * 5.5
            Next
            Dim Scale As Double = Math.Min(1.0, (PageWidth - 2 * Margin) / Math.Max(1.0, Edges(LastColumn + 1)))
            Dim Size As Double = Math.Max(4.0, 10 * Scale), LineHeight As Double = Size * 1.3
            Dim LinesPerPage As Integer = CInt(Math.Floor((PageHeight - 2 * Margin) / LineHeight))
            Dim Pages As New List(Of System.Text.StringBuilder)
            Dim Page As System.Text.StringBuilder = Nothing
            For r As Integer = Math.Max(FirstRow, 0) To LastRow
                Dim Line As Integer = (r - FirstRow) Mod LinesPerPage
                If Line = 0 Then
                    Page = New System.Text.StringBuilder
                    Pages.Add(Page)
                End If
                Dim Row As IRow = Sheet.GetRow(r)
                If Row Is Nothing Then Continue For
                Dim y As Double = PageHeight - Margin - Size - Line * LineHeight
                For Each Cell As ICell In Row.Cells
                    Dim Text As String = Shown.FormatCellValue(Cell).Trim
                    Dim c As Integer = Cell.ColumnIndex
                    If Text = "" Or c > LastColumn Then Continue For
                    ' Text runs on over empty cells to its right, as on screen, and is cut at the next filled one.
                    Dim NextColumn As Integer = c + 1
                    While NextColumn <= LastColumn AndAlso (Row.GetCell(NextColumn) Is Nothing OrElse Shown.FormatCellValue(Row.GetCell(NextColumn)).Trim = "")
                        NextColumn += 1
                    End While
                    Dim Room As Double = If(NextColumn > LastColumn, PageWidth - 2 * Margin - Edges(c) * Scale, (Edges(NextColumn) - Edges(c)) * Scale)
                    Dim MaxChars As Integer = Math.Max(1, CInt(Math.Floor(Room / (Size * 0.52))))
                    If Text.Length > MaxChars Then Text = Text.Substring(0, MaxChars)
                    Dim x As Double = Margin + Edges(c) * Scale
                    If Cell.CellType = CellType.Numeric Then x = Math.Max(x, Margin + Edges(c + 1) * Scale - Text.Length * Size * 0.52)
                    Dim FontName As String = If(Cell.CellStyle.GetFont(Sheet.Workbook).IsBold, "/F2", "/F1")
                    Page.AppendFormat(Globalization.CultureInfo.InvariantCulture, "BT {0} {1:0.##} Tf {2:0.##} {3:0.##} Td ({4}) Tj ET" & vbLf, FontName, Size, x, y, Text.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)"))
                Next
            Next
            If Pages.Count = 0 Then Pages.Add(New System.Text.StringBuilder)

            Dim Objects As New List(Of String)
            Dim Kids As New System.Text.StringBuilder
            For i As Integer = 0 To Pages.Count - 1
                Kids.Append(5 + 2 * i & " 0 R ")
            Next
            Objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            Objects.Add("<< /Type /Pages /Kids [" & Kids.ToString & "] /Count " & Pages.Count & " >>")
            Objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
            Objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica-Bold /Encoding /WinAnsiEncoding >>")
            For i As Integer = 0 To Pages.Count - 1
                Objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & PageWidth & " " & PageHeight & "] /Resources << /Font << /F1 3 0 R /F2 4 0 R >> >> /Contents " & 6 + 2 * i & " 0 R >>")
                Objects.Add("<< /Length " & Pages(i).Length & " >>" & vbLf & "stream" & vbLf & Pages(i).ToString & "endstream")
            Next
            ' Latin-1 keeps one byte per character, so string lengths are byte offsets.
            Dim Pdf As New System.Text.StringBuilder("%PDF-1.4" & vbLf)
            Dim Offsets As New List(Of Integer)
            For i As Integer = 0 To Objects.Count - 1
                Offsets.Add(Pdf.Length)
                Pdf.Append(i + 1 & " 0 obj" & vbLf & Objects(i) & vbLf & "endobj" & vbLf)
            Next
            Dim XrefAt As Integer = Pdf.Length
            Pdf.Append("xref" & vbLf & "0 " & Objects.Count + 1 & vbLf & "0000000000 65535 f " & vbLf)
            For Each Offset As Integer In Offsets
                Pdf.Append(Offset.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            Pdf.Append("trailer" & vbLf & "<< /Size " & Objects.Count + 1 & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & XrefAt & vbLf & "%%EOF" & vbLf)
            Dim Latin1 As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)
            ' Latin-1 turns any character outside it into a question mark, so text in other
            ' scripts does not survive in this PDF as it does in Excel's export.
            File.WriteAllBytes(FileName, Latin1.GetBytes(Pdf.ToString))
        End Sub
    End Module

End Namespace
