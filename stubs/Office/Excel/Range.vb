' A plain stand-in for Excel (Microsoft.Office.Interop.Excel), written for this project's runs and
' tests: there is no Excel here. A Range is a rectangle of cells on a worksheet, or a name that is
' no cell address (its value is then kept under that name). Values and formulas are kept by the
' worksheet (a SUM of a range reads back as its result); formats (fonts, borders, alignment ...) are kept on the Range object and do nothing.

Namespace Microsoft.Office.Interop.Excel

    Public Class Range
        Implements IEnumerable

        Friend ReadOnly Sheet As Worksheet
        Friend ReadOnly Row1, Column1, Row2, Column2 As Integer
        ' What Count, Item and For Each go by: "c" cells, "r" rows, "k" columns.
        Private ReadOnly mBy As Char
        Private ReadOnly mName As String
        Private mFind As Object
        Private mFindWhole As Boolean

        Friend Sub New(ByVal sheet As Worksheet, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer, Optional ByVal countBy As Char = "c"c, Optional ByVal name As String = Nothing)
            Me.Sheet = sheet
            Row1 = Math.Min(r1, r2) : Row2 = Math.Max(r1, r2)
            Column1 = Math.Min(c1, c2) : Column2 = Math.Max(c1, c2)
            mBy = countBy
            mName = name
        End Sub

        Private Function Cell(ByVal r As Integer, ByVal c As Integer) As Range
            Return New Range(Sheet, r, c, r, c)
        End Function

        Private Shared Function Given(ByVal value As Object) As Boolean
            Return value IsNot Nothing AndAlso Not TypeOf value Is System.Reflection.Missing
        End Function

#Region " Cells, rows and columns "

        ''' <summary>Cells(row, column) from the top left of the range; one index counts cells,
        ''' rows or columns (after Rows or Columns); a text index is an address such as "A:C".</summary>
        Default Public ReadOnly Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Range
            Get
                If Given(ColumnIndex) Then
                    Dim c As Integer = If(TypeOf ColumnIndex Is String AndAlso Not IsNumeric(ColumnIndex), A1.ColumnNumber(CStr(ColumnIndex)), CInt(ColumnIndex))
                    Return Cell(Row1 + CInt(RowIndex) - 1, Column1 + c - 1)
                End If
                If TypeOf RowIndex Is String AndAlso Not IsNumeric(RowIndex) Then
                    Dim a As Range = Sheet.GetRange(CStr(RowIndex))
                    Return New Range(Sheet, a.Row1, a.Column1, a.Row2, a.Column2, mBy)
                End If
                Dim i As Integer = CInt(RowIndex) - 1
                Select Case mBy
                    Case "r"c : Return New Range(Sheet, Row1 + i, Column1, Row1 + i, Column2, "r"c)
                    Case "k"c : Return New Range(Sheet, Row1, Column1 + i, Row2, Column1 + i, "k"c)
                    Case Else
                        Dim w As Integer = Column2 - Column1 + 1
                        Return Cell(Row1 + i \ w, Column1 + i Mod w)
                End Select
            End Get
        End Property

        ''' <summary>Range("A1:B2") counted from the top left of this range.</summary>
        Public Function Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Dim a As Range = Sheet.Range(Cell1, Cell2)
            Return New Range(Sheet, Row1 + a.Row1 - 1, Column1 + a.Column1 - 1, Row1 + a.Row2 - 1, Column1 + a.Column2 - 1)
        End Function

        Public ReadOnly Property Cells() As Range
            Get
                Return New Range(Sheet, Row1, Column1, Row2, Column2, "c"c, mName)
            End Get
        End Property

        Public ReadOnly Property Rows() As Range
            Get
                Return New Range(Sheet, Row1, Column1, Row2, Column2, "r"c)
            End Get
        End Property

        Public ReadOnly Property Columns() As Range
            Get
                Return New Range(Sheet, Row1, Column1, Row2, Column2, "k"c)
            End Get
        End Property

        Public ReadOnly Property EntireRow() As Range
            Get
                Return New Range(Sheet, Row1, 1, Row2, MaxColumns, "r"c)
            End Get
        End Property

        Public ReadOnly Property EntireColumn() As Range
            Get
                Return New Range(Sheet, 1, Column1, MaxRows, Column2, "k"c)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Select Case mBy
                    Case "r"c : Return Row2 - Row1 + 1
                    Case "k"c : Return Column2 - Column1 + 1
                    ' The count is capped at Integer.MaxValue here, so a whole sheet counts as
                    ' 2147483647 cells; Excel raises an overflow error for that many cells and
                    ' offers CountLarge instead.
                    Case Else : Return CInt(Math.Min(CLng(Row2 - Row1 + 1) * (Column2 - Column1 + 1), Integer.MaxValue))
                End Select
            End Get
        End Property

        Public ReadOnly Property Row() As Integer
            Get
                Return Row1
            End Get
        End Property

        Public ReadOnly Property Column() As Integer
            Get
                Return Column1
            End Get
        End Property

        Public ReadOnly Property Offset(Optional ByVal RowOffset As Object = Nothing, Optional ByVal ColumnOffset As Object = Nothing) As Range
            Get
                Dim dr As Integer = If(Given(RowOffset), CInt(RowOffset), 0)
                Dim dc As Integer = If(Given(ColumnOffset), CInt(ColumnOffset), 0)
                ' There is no bounds check: an offset above row 1 or left of column A gives row or
                ' column 0 or below here, where Excel raises an error.
                Return New Range(Sheet, Row1 + dr, Column1 + dc, Row2 + dr, Column2 + dc, mBy)
            End Get
        End Property

        Public ReadOnly Property Resize(Optional ByVal RowSize As Object = Nothing, Optional ByVal ColumnSize As Object = Nothing) As Range
            Get
                Dim h As Integer = If(Given(RowSize), CInt(RowSize), Row2 - Row1 + 1)
                Dim w As Integer = If(Given(ColumnSize), CInt(ColumnSize), Column2 - Column1 + 1)
                Return New Range(Sheet, Row1, Column1, Row1 + h - 1, Column1 + w - 1, mBy)
            End Get
        End Property

        ''' <summary>The cell to the right, as the Tab key moves.</summary>
        Public ReadOnly Property [Next]() As Range
            Get
                Return Cell(Row1, Column1 + 1)
            End Get
        End Property

        Public ReadOnly Property Address(Optional ByVal RowAbsolute As Object = True, Optional ByVal ColumnAbsolute As Object = True, Optional ByVal ReferenceStyle As Object = Nothing, Optional ByVal External As Object = Nothing, Optional ByVal RelativeTo As Object = Nothing) As String
            Get
                ' ReferenceStyle, External and RelativeTo are ignored here, so the address is
                ' always A1 style with no book or sheet, unlike Excel.
                If mName IsNot Nothing Then Return mName
                Dim ra As String = If(Not Given(RowAbsolute) OrElse CBool(RowAbsolute), "$", "")
                Dim ca As String = If(Not Given(ColumnAbsolute) OrElse CBool(ColumnAbsolute), "$", "")
                Dim a As String = ca & A1.ColumnLetters(Column1) & ra & Row1
                If Row2 <> Row1 OrElse Column2 <> Column1 Then a &= ":" & ca & A1.ColumnLetters(Column2) & ra & Row2
                Return a
            End Get
        End Property

        Public ReadOnly Property Worksheet() As Worksheet
            Get
                Return Sheet
            End Get
        End Property

        Public ReadOnly Property Application() As Application
            Get
                Return Sheet.Application
            End Get
        End Property

        Public Iterator Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            ' Whole rows and columns stop at the last cell in use.
            Dim r2 As Integer = If(Row2 = MaxRows, Math.Max(Row1, Sheet.LastRow), Row2)
            Dim c2 As Integer = If(Column2 = MaxColumns, Math.Max(Column1, Sheet.LastColumn), Column2)
            Select Case mBy
                Case "r"c
                    For r As Integer = Row1 To r2
                        Yield New Range(Sheet, r, Column1, r, Column2, "r"c)
                    Next
                Case "k"c
                    For c As Integer = Column1 To c2
                        Yield New Range(Sheet, Row1, c, Row2, c, "k"c)
                    Next
                Case Else
                    For r As Integer = Row1 To r2
                        For c As Integer = Column1 To c2
                            Yield Cell(r, c)
                        Next
                    Next
            End Select
        End Function

#End Region

#Region " Values "

        Public Property Value(Optional ByVal RangeValueDataType As Object = Nothing) As Object
            Get
                If mName IsNot Nothing Then Return Sheet.GetNamed(mName)
                If Row1 = Row2 AndAlso Column1 = Column2 Then Return Calculated(Sheet.GetCell(Row1, Column1))
                ' Unlike a single cell, a multi-cell read gives the kept values, so a SUM formula
                ' comes back as its text; Excel gives computed values in both cases.
                Dim values As Array = Array.CreateInstance(GetType(Object), New Integer() {Row2 - Row1 + 1, Column2 - Column1 + 1}, New Integer() {1, 1})
                For r As Integer = Row1 To Row2
                    For c As Integer = Column1 To Column2
                        values.SetValue(Sheet.GetCell(r, c), r - Row1 + 1, c - Column1 + 1)
                    Next
                Next
                Return values
            End Get
            Set(ByVal value As Object)
                If mName IsNot Nothing Then
                    Sheet.SetNamed(mName, value)
                ElseIf TypeOf value Is Array AndAlso DirectCast(value, Array).Rank = 2 Then
                    Dim a As Array = DirectCast(value, Array)
                    For i As Integer = 0 To a.GetLength(0) - 1
                        For j As Integer = 0 To a.GetLength(1) - 1
                            Sheet.SetCell(Row1 + i, Column1 + j, a.GetValue(i + a.GetLowerBound(0), j + a.GetLowerBound(1)))
                        Next
                    Next
                ElseIf TypeOf value Is Array AndAlso Not TypeOf value Is Byte() Then
                    Dim a As Array = DirectCast(value, Array)
                    For j As Integer = 0 To a.Length - 1
                        Sheet.SetCell(Row1, Column1 + j, a.GetValue(j + a.GetLowerBound(0)))
                    Next
                ElseIf value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value).Length = 0) Then
                    Sheet.ClearCells(Row1, Column1, Row2, Column2)
                Else
                    ' A merged area keeps its value in its top left cell only.
                    For r As Integer = Row1 To Row2
                        For c As Integer = Column1 To Column2
                            If Not Sheet.InMergeTail(r, c) Then Sheet.SetCell(r, c, value)
                        Next
                    Next
                End If
            End Set
        End Property

        ''' <summary>A cell's value as Excel reads it back: a SUM of a range (=SUM(H6:H8)) gives the sum of the range's
        ''' numbers; any other value, other formulas too, as it is kept.</summary>
        Private Function Calculated(ByVal kept As Object) As Object
            ' Only this one formula shape is worked out here, while Excel calculates every
            ' formula.
            Dim sum As Global.System.Text.RegularExpressions.Match = Global.System.Text.RegularExpressions.Regex.Match(If(TypeOf kept Is String, CStr(kept), ""), "^=SUM\(([A-Z]+[0-9]+:[A-Z]+[0-9]+)\)$", Global.System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not sum.Success Then Return kept
            Dim total As Double = 0
            For Each one As Range In Sheet.Range(sum.Groups(1).Value)
                If IsNumeric(one.Value) Then total += CDbl(one.Value)
            Next
            Return total
        End Function

        ''' <summary>A formula is kept as its text.</summary>
        Public Property Formula() As Object
            Get
                ' This reads through Value, so a SUM cell gives its total here, where Excel's
                ' Formula gives the formula text.
                Return Value
            End Get
            Set(ByVal v As Object)
                Value = v
            End Set
        End Property

        Public Property FormulaR1C1() As Object
            Get
                Return Value
            End Get
            Set(ByVal v As Object)
                Value = v
            End Set
        End Property

        Public ReadOnly Property Text() As Object
            Get
                Dim v As Object = If(mName IsNot Nothing, Sheet.GetNamed(mName), Sheet.GetCell(Row1, Column1))
                ' This is the kept value as plain text, formula text included; Excel's Text gives
                ' the displayed result with its number format applied.
                Return If(v Is Nothing, "", Convert.ToString(v))
            End Get
        End Property

        Public Function Clear() As Object
            Value = Nothing
            Return True
        End Function

        ''' <summary>Writes the rows of a DataTable or of an ADO recordset (Fields, EOF, MoveNext)
        ''' from the top left of the range and returns the number of rows written.</summary>
        Public Function CopyFromRecordset(ByVal Data As Object, Optional ByVal MaxRows As Object = Nothing, Optional ByVal MaxColumns As Object = Nothing) As Integer
            Dim rowLimit As Integer = If(Given(MaxRows), CInt(MaxRows), Integer.MaxValue)
            Dim columnLimit As Integer = If(Given(MaxColumns), CInt(MaxColumns), Integer.MaxValue)
            Dim n As Integer = 0
            If TypeOf Data Is System.Data.DataTable Then
                For Each dr As System.Data.DataRow In DirectCast(Data, System.Data.DataTable).Rows
                    If n >= rowLimit Then Exit For
                    For c As Integer = 0 To Math.Min(dr.Table.Columns.Count, columnLimit) - 1
                        Sheet.SetCell(Row1 + n, Column1 + c, If(IsDBNull(dr(c)), Nothing, dr(c)))
                    Next
                    n += 1
                Next
            Else
                Dim fields As Object = Data.Fields
                Dim count As Integer = Math.Min(CInt(fields.Count), columnLimit)
                ' The recordset is rewound to its first record before copying, where Excel starts
                ' at the current record; Excel also takes no DataTable.
                If Not CBool(Data.BOF) OrElse Not CBool(Data.EOF) Then Data.MoveFirst()
                Do While n < rowLimit AndAlso Not CBool(Data.EOF)
                    For c As Integer = 0 To count - 1
                        Dim v As Object = fields(c).Value
                        Sheet.SetCell(Row1 + n, Column1 + c, If(IsDBNull(v), Nothing, v))
                    Next
                    n += 1
                    Data.MoveNext()
                Loop
            End If
            Return n
        End Function

        Public Function Find(ByVal What As Object, Optional ByVal After As Object = Nothing, Optional ByVal LookIn As Object = Nothing, Optional ByVal LookAt As Object = Nothing, Optional ByVal SearchOrder As Object = Nothing, Optional ByVal SearchDirection As Object = Nothing, Optional ByVal MatchCase As Object = Nothing, Optional ByVal MatchByte As Object = Nothing, Optional ByVal SearchFormat As Object = Nothing) As Range
            mFind = What
            mFindWhole = Given(LookAt) AndAlso CInt(LookAt) = XlLookAt.xlWhole
            ' LookIn, SearchOrder, SearchDirection and MatchCase are ignored: the search is always
            ' by rows, forward and case-insensitive, where Excel honours these arguments.
            Return FindNext(After)
        End Function

        ''' <summary>The next cell (by rows) after After whose value holds the text last looked
        ''' for, wrapping round to the start; Nothing when no cell does.</summary>
        Public Function FindNext(Optional ByVal After As Object = Nothing) As Range
            Dim what As String = Convert.ToString(mFind)
            Dim hits = Sheet.UsedCells(Row1, Column1, Row2, Column2).Where(Function(k) Matches(Sheet.GetCell(k.Item1, k.Item2), what)).ToList()
            If hits.Count = 0 Then Return Nothing
            Dim a As Range = TryCast(After, Range)
            ' With no After, the first hit wins, the top left cell included; Excel starts after
            ' the top left cell, so that cell is found last.
            Dim hit = hits(0)
            If a IsNot Nothing Then
                For Each k In hits
                    If k.Item1 > a.Row1 OrElse (k.Item1 = a.Row1 AndAlso k.Item2 > a.Column1) Then hit = k : Exit For
                Next
            End If
            Return Cell(hit.Item1, hit.Item2)
        End Function

        Private Function Matches(ByVal value As Object, ByVal what As String) As Boolean
            Dim text As String = Convert.ToString(value)
            If mFindWhole Then Return String.Equals(text, what, StringComparison.OrdinalIgnoreCase)
            Return text.IndexOf(what, StringComparison.OrdinalIgnoreCase) >= 0
        End Function

#End Region

#Region " Selection, copy and insert "

        Public Function [Select]() As Object
            ' The sheet is activated first, where Excel fails to select a range on a sheet that is
            ' not active.
            If Sheet.Book IsNot Nothing Then Sheet.Activate()
            If Sheet.Application IsNot Nothing Then Sheet.Application.SetSelection(Me)
            Return True
        End Function

        Public Function Activate() As Object
            ' Activate is the same as Select here; in Excel, Activate inside the selection only
            ' moves the active cell.
            Return [Select]()
        End Function

        ''' <summary>Copies the values to Destination, or keeps the range for a later Paste.</summary>
        Public Function Copy(Optional ByVal Destination As Object = Nothing) As Object
            If Given(Destination) Then
                DirectCast(Destination, Range).PasteFrom(Me)
            ElseIf Sheet.Application IsNot Nothing Then
                Sheet.Application.Clipboard = Me
                Sheet.Application.CutCopyMode = XlCutCopyMode.xlCopy
            End If
            Return True
        End Function

        Friend Sub PasteFrom(ByVal source As Range)
            Dim r2 As Integer = Math.Min(source.Row2, Math.Max(source.Row1, source.Sheet.LastRow))
            Dim c2 As Integer = Math.Min(source.Column2, Math.Max(source.Column1, source.Sheet.LastColumn))
            For r As Integer = 0 To r2 - source.Row1
                For c As Integer = 0 To c2 - source.Column1
                    ' Values and formula text are copied as they stand here, while Excel adjusts
                    ' relative references and also copies formats.
                    Sheet.SetCell(Row1 + r, Column1 + c, source.Sheet.GetCell(source.Row1 + r, source.Column1 + c))
                Next
            Next
        End Sub

        Public Function PasteSpecial(Optional ByVal Paste As Object = Nothing, Optional ByVal Operation As Object = Nothing, Optional ByVal SkipBlanks As Object = Nothing, Optional ByVal Transpose As Object = Nothing) As Object
            ' Paste, Operation, SkipBlanks and Transpose are ignored: the clipboard range is
            ' always pasted as values, unlike Excel.
            If Sheet.Application IsNot Nothing AndAlso Sheet.Application.Clipboard IsNot Nothing Then PasteFrom(Sheet.Application.Clipboard)
            Return True
        End Function

        ''' <summary>Moves the cells at and below the range down by its height (whole columns:
        ''' right by its width).</summary>
        Public Function Insert(Optional ByVal Shift As Object = Nothing, Optional ByVal CopyOrigin As Object = Nothing) As Object
            ' Shift is ignored: any range other than whole columns moves its cells down, where
            ' Excel, given no Shift, may move them right depending on the range's shape.
            If mBy = "k"c AndAlso Row1 = 1 AndAlso Row2 = MaxRows Then
                Sheet.ShiftCells(Row1, Column1, Row2, MaxColumns, 0, Column2 - Column1 + 1)
            Else
                Sheet.ShiftCells(Row1, Column1, MaxRows, Column2, Row2 - Row1 + 1, 0)
            End If
            Return True
        End Function

        Public Function Delete(Optional ByVal Shift As Object = Nothing) As Object
            Sheet.ClearCells(Row1, Column1, Row2, Column2)
            ' As in Insert, Shift is ignored here and only whole columns move left.
            If mBy = "k"c AndAlso Row1 = 1 AndAlso Row2 = MaxRows Then
                Sheet.ShiftCells(Row1, Column2 + 1, Row2, MaxColumns, 0, -(Column2 - Column1 + 1))
            Else
                Sheet.ShiftCells(Row2 + 1, Column1, MaxRows, Column2, -(Row2 - Row1 + 1), 0)
            End If
            Return True
        End Function

#End Region

#Region " Formats (kept, no effect) "

        Public Property HorizontalAlignment() As Object
        Public Property VerticalAlignment() As Object
        Public Property WrapText() As Object
        Public Property Orientation() As Object = 0
        Public Property IndentLevel() As Object = 0
        Public Property ShrinkToFit() As Object = False
        Public Property ReadingOrder() As Object
        Public Property NumberFormat() As Object = "General"
        Public Property ColumnWidth() As Object
        Public Property PageBreak() As Object

        Private mFont As Font
        Private mInterior As Interior
        Private mBorders As Borders
        Private mValidation As Validation

        Public ReadOnly Property Font() As Font
            Get
                If mFont Is Nothing Then mFont = New Font()
                Return mFont
            End Get
        End Property

        Public ReadOnly Property Interior() As Interior
            Get
                If mInterior Is Nothing Then mInterior = New Interior()
                Return mInterior
            End Get
        End Property

        Public ReadOnly Property Borders() As Borders
            Get
                If mBorders Is Nothing Then mBorders = New Borders()
                Return mBorders
            End Get
        End Property

        Public ReadOnly Property Validation() As Validation
            Get
                If mValidation Is Nothing Then mValidation = New Validation()
                Return mValidation
            End Get
        End Property

        Public ReadOnly Property Characters(Optional ByVal Start As Object = Nothing, Optional ByVal Length As Object = Nothing) As Characters
            Get
                Return New Characters(Font)
            End Get
        End Property

        ''' <summary>True when the range is one merged area.</summary>
        Public Property MergeCells() As Object
            Get
                ' This is True only when this exact rectangle was merged, so a single cell inside
                ' a merged area gives False here; Excel gives True, and Null for a mixed range.
                Return Sheet.Merged.Contains(Tuple.Create(Row1, Column1, Row2, Column2))
            End Get
            Set(ByVal value As Object)
                Sheet.Merged.RemoveAll(Function(m) m.Item1 <= Row2 AndAlso m.Item3 >= Row1 AndAlso m.Item2 <= Column2 AndAlso m.Item4 >= Column1)
                If CBool(value) Then Sheet.Merged.Add(Tuple.Create(Row1, Column1, Row2, Column2))
            End Set
        End Property

        Public Function Merge(Optional ByVal Across As Object = Nothing) As Object
            MergeCells = True
            Return True
        End Function

        Public Function AutoFit() As Object
            Return True
        End Function

        Public Function BorderAround(Optional ByVal LineStyle As Object = Nothing, Optional ByVal Weight As Object = Nothing, Optional ByVal ColorIndex As Object = Nothing, Optional ByVal Color As Object = Nothing) As Object
            Return True
        End Function

#End Region

    End Class

    Public Class Font
        Public Property Bold() As Object = False
        Public Property Italic() As Object = False
        Public Property Underline() As Object
        Public Property Name() As Object = "Calibri"
        Public Property Size() As Object = 11
        Public Property FontStyle() As Object
        Public Property Color() As Object
        Public Property ColorIndex() As Object
    End Class

    Public Class Characters
        Private ReadOnly mFont As Font

        Friend Sub New(ByVal font As Font)
            mFont = font
        End Sub

        Public ReadOnly Property Font() As Font
            Get
                Return mFont
            End Get
        End Property
    End Class

    Public Class Interior
        Public Property ColorIndex() As Object
        Public Property Color() As Object
        Public Property Pattern() As Object
        Public Property TintAndShade() As Object
    End Class

    Public Class Border
        Public Property LineStyle() As Object
        Public Property Weight() As Object
        Public Property ColorIndex() As Object
        Public Property Color() As Object
        Public Property TintAndShade() As Object
    End Class

    ''' <summary>The borders of a range, one per XlBordersIndex; setting a value here sets all.</summary>
    Public Class Borders
        Inherits Border

        Private ReadOnly mItems As New Dictionary(Of Integer, Border)

        Default Public ReadOnly Property Item(ByVal Index As XlBordersIndex) As Border
            Get
                If Not mItems.ContainsKey(Index) Then mItems(Index) = New Border()
                Return mItems(Index)
            End Get
        End Property
    End Class

    Public Class Validation
        Private mRule As Object()

        Public Sub Add(ByVal Type As Object, Optional ByVal AlertStyle As Object = Nothing, Optional ByVal [Operator] As Object = Nothing, Optional ByVal Formula1 As Object = Nothing, Optional ByVal Formula2 As Object = Nothing)
            ' A later Add replaces the rule here, while Excel fails on a range that already has
            ' validation until Delete is called.
            mRule = New Object() {Type, AlertStyle, [Operator], Formula1, Formula2}
        End Sub
    End Class

    ''' <summary>A1 addresses: "B3", "$A$1:$C$9", "A:C" (whole columns), "2:4" (whole rows).</summary>
    Friend Module A1

        Friend Const MaxRows As Integer = 1048576
        Friend Const MaxColumns As Integer = 16384

        Friend Function ColumnLetters(ByVal column As Integer) As String
            Dim s As String = ""
            Do While column > 0
                s = ChrW(AscW("A"c) + (column - 1) Mod 26) & s
                column = (column - 1) \ 26
            Loop
            Return s
        End Function

        Friend Function ColumnNumber(ByVal letters As String) As Integer
            Dim n As Integer = 0
            For Each ch As Char In letters.ToUpperInvariant()
                n = n * 26 + (AscW(ch) - AscW("A"c) + 1)
            Next
            Return n
        End Function

        ''' <summary>Parses one side of an address; False when it is none (a name).</summary>
        Private Function ParsePart(ByVal part As String, ByRef row As Integer, ByRef column As Integer) As Boolean
            Dim m = Global.System.Text.RegularExpressions.Regex.Match(part.Replace("$", "").Trim(), "^([A-Za-z]{0,3})([0-9]{0,7})$")
            If Not m.Success OrElse part.Trim().Length = 0 Then Return False
            column = If(m.Groups(1).Length > 0, ColumnNumber(m.Groups(1).Value), 0)
            row = If(m.Groups(2).Length > 0, CInt(m.Groups(2).Value), 0)
            Return column <= MaxColumns AndAlso row <= MaxRows
        End Function

        Friend Function TryParse(ByVal text As String, ByRef r1 As Integer, ByRef c1 As Integer, ByRef r2 As Integer, ByRef c2 As Integer) As Boolean
            ' The sheet name before "!" is dropped, so "Sheet2!A1" means A1 of this sheet here,
            ' where Excel refers to the sheet named.
            If text.Contains("!") Then text = text.Substring(text.LastIndexOf("!"c) + 1)
            Dim parts() As String = text.Split(":"c)
            If parts.Length > 2 OrElse Not ParsePart(parts(0), r1, c1) Then Return False
            If parts.Length = 2 Then
                If Not ParsePart(parts(1), r2, c2) Then Return False
            Else
                r2 = r1 : c2 = c1
            End If
            If c1 = 0 AndAlso c2 = 0 Then c1 = 1 : c2 = MaxColumns
            If r1 = 0 AndAlso r2 = 0 Then r1 = 1 : r2 = MaxRows
            Return r1 > 0 AndAlso c1 > 0 AndAlso r2 > 0 AndAlso c2 > 0
        End Function

    End Module

End Namespace
