' A plain stand-in for Excel (Microsoft.Office.Interop.Excel), written for this project's runs and
' tests: there is no Excel here. A Worksheet keeps the values (and formula texts) of its cells,
' and the values written under names that are no cell address (the defined names of a template).

Namespace Microsoft.Office.Interop.Excel

    Public Class Worksheet

        Friend Book As _Workbook
        Private ReadOnly mCells As New Dictionary(Of Long, Object)
        Friend ReadOnly Named As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        ' Merged areas: (first row, first column, last row, last column).
        Friend ReadOnly Merged As New List(Of Tuple(Of Integer, Integer, Integer, Integer))
        Private mPageSetup As PageSetup
        Private mHyperlinks As Hyperlinks

        Public Sub New()
            Name = "Sheet1"
        End Sub

        Friend Sub New(ByVal book As _Workbook, ByVal name As String)
            Me.Book = book
            Me.Name = name
        End Sub

        Public Property Name() As String
        Public Property Visible() As Object = True

        Public ReadOnly Property Index() As Integer
            Get
                Return If(Book Is Nothing, 1, Book.SheetList.IndexOf(Me) + 1)
            End Get
        End Property

        Public ReadOnly Property Application() As Application
            Get
                Return If(Book Is Nothing, Nothing, Book.Application)
            End Get
        End Property

        Public ReadOnly Property Parent() As Object
            Get
                Return Book
            End Get
        End Property

#Region " Cells "

        Private Shared Function Key(ByVal r As Integer, ByVal c As Integer) As Long
            Return CLng(r) * MaxColumns + c
        End Function

        Friend Function GetCell(ByVal r As Integer, ByVal c As Integer) As Object
            Dim v As Object = Nothing
            mCells.TryGetValue(Key(r, c), v)
            Return v
        End Function

        Friend Sub SetCell(ByVal r As Integer, ByVal c As Integer, ByVal value As Object)
            If value Is Nothing OrElse TypeOf value Is DBNull OrElse (TypeOf value Is String AndAlso CStr(value).Length = 0) Then
                mCells.Remove(Key(r, c))
            Else
                mCells(Key(r, c)) = value
            End If
        End Sub

        ''' <summary>True for a cell of a merged area other than its top left one.</summary>
        Friend Function InMergeTail(ByVal r As Integer, ByVal c As Integer) As Boolean
            Return Merged.Any(Function(m) r >= m.Item1 AndAlso r <= m.Item3 AndAlso c >= m.Item2 AndAlso c <= m.Item4 AndAlso (r <> m.Item1 OrElse c <> m.Item2))
        End Function

        Friend Function GetNamed(ByVal name As String) As Object
            Dim v As Object = Nothing
            Named.TryGetValue(name, v)
            Return v
        End Function

        Friend Sub SetNamed(ByVal name As String, ByVal value As Object)
            Named(name) = value
        End Sub

        ''' <summary>The (row, column) of each cell in use within the bounds, by rows.</summary>
        Friend Function UsedCells(Optional ByVal r1 As Integer = 1, Optional ByVal c1 As Integer = 1, Optional ByVal r2 As Integer = MaxRows, Optional ByVal c2 As Integer = MaxColumns) As IEnumerable(Of Tuple(Of Integer, Integer))
            Return mCells.Keys.Select(Function(k) Tuple.Create(CInt(k \ MaxColumns), CInt(k Mod MaxColumns))) _
                .Where(Function(t) t.Item1 >= r1 AndAlso t.Item1 <= r2 AndAlso t.Item2 >= c1 AndAlso t.Item2 <= c2) _
                .OrderBy(Function(t) t.Item1).ThenBy(Function(t) t.Item2).ToList()
        End Function

        Friend ReadOnly Property LastRow() As Integer
            Get
                Return If(mCells.Count = 0, 0, CInt(mCells.Keys.Max() \ MaxColumns))
            End Get
        End Property

        Friend ReadOnly Property LastColumn() As Integer
            Get
                Return If(mCells.Count = 0, 0, mCells.Keys.Select(Function(k) CInt(k Mod MaxColumns)).Max())
            End Get
        End Property

        Friend Sub ClearCells(ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
            For Each t In UsedCells(r1, c1, r2, c2)
                mCells.Remove(Key(t.Item1, t.Item2))
            Next
        End Sub

        ''' <summary>Moves the cells in use within the bounds by (dr, dc).</summary>
        Friend Sub ShiftCells(ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer, ByVal dr As Integer, ByVal dc As Integer)
            Dim moved = UsedCells(r1, c1, r2, c2).Select(Function(t) Tuple.Create(t.Item1, t.Item2, GetCell(t.Item1, t.Item2))).ToList()
            For Each t In moved
                mCells.Remove(Key(t.Item1, t.Item2))
            Next
            For Each t In moved
                If t.Item1 + dr > 0 AndAlso t.Item2 + dc > 0 Then mCells(Key(t.Item1 + dr, t.Item2 + dc)) = t.Item3
            Next
        End Sub

        ''' <summary>The range an A1 address names, or the named value of any other text.</summary>
        Friend Function GetRange(ByVal text As String) As Range
            Dim r1, c1, r2, c2 As Integer
            If A1.TryParse(text, r1, c1, r2, c2) Then
                Dim by As Char = If(c1 = 1 AndAlso c2 = MaxColumns AndAlso r2 < MaxRows, "r"c, If(r1 = 1 AndAlso r2 = MaxRows AndAlso c2 < MaxColumns, "k"c, "c"c))
                Return New Range(Me, r1, c1, r2, c2, by)
            End If
            ' Any text that is not an A1 address gives a range at A1 that carries that text as a
            ' name, even if no such name was ever set. Excel raises a COM error for a name the
            ' workbook does not define.
            Return New Range(Me, 1, 1, 1, 1, "c"c, text.Trim())
        End Function

        Private Function ToRange(ByVal cell As Object) As Range
            If TypeOf cell Is Range Then Return DirectCast(cell, Range)
            Return GetRange(CStr(cell))
        End Function

        Public ReadOnly Property Cells() As Range
            Get
                Return New Range(Me, 1, 1, MaxRows, MaxColumns)
            End Get
        End Property

        Public ReadOnly Property Rows() As Range
            Get
                Return New Range(Me, 1, 1, MaxRows, MaxColumns, "r"c)
            End Get
        End Property

        Public ReadOnly Property Columns() As Range
            Get
                Return New Range(Me, 1, 1, MaxRows, MaxColumns, "k"c)
            End Get
        End Property

        ''' <summary>Range("B2"), Range("A1:C3"), Range(cell1, cell2) or a defined name.</summary>
        Public Function Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Dim a As Range = ToRange(Cell1)
            If Cell2 Is Nothing OrElse TypeOf Cell2 Is System.Reflection.Missing Then Return a
            Dim b As Range = ToRange(Cell2)
            Return New Range(Me, Math.Min(a.Row1, b.Row1), Math.Min(a.Column1, b.Column1), Math.Max(a.Row2, b.Row2), Math.Max(a.Column2, b.Column2))
        End Function

        Public Function get_Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Return Range(Cell1, Cell2)
        End Function

#End Region

        Public Sub Activate()
            If Book IsNot Nothing Then Book.ActivateSheet(Me)
        End Sub

        Public Sub [Select](Optional ByVal Replace As Object = Nothing)
            If Book Is Nothing Then Return
            If Replace IsNot Nothing AndAlso Not TypeOf Replace Is System.Reflection.Missing AndAlso Not CBool(Replace) Then
                If Not Book.Selected.Contains(Me) Then Book.Selected.Add(Me)
            Else
                Book.ActivateSheet(Me)
            End If
        End Sub

        Public Sub Delete()
            If Book IsNot Nothing Then Book.RemoveSheet(Me)
        End Sub

        ''' <summary>Pastes what Range.Copy kept, at Destination or at the selection.</summary>
        Public Sub Paste(Optional ByVal Destination As Object = Nothing, Optional ByVal Link As Object = Nothing)
            Dim app As Application = Application
            If app Is Nothing OrElse app.Clipboard Is Nothing Then Return
            Dim target As Range = If(TypeOf Destination Is Range, DirectCast(Destination, Range), TryCast(app.Selection, Range))
            If target Is Nothing OrElse target.Sheet IsNot Me Then target = New Range(Me, 1, 1, 1, 1)
            ' Link is ignored here. In Excel, Link True pastes a link to the copied cells instead
            ' of their contents.
            target.PasteFrom(app.Clipboard)
        End Sub

        Public Sub SaveAs(ByVal Filename As String, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Password As Object = Nothing, Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal ReadOnlyRecommended As Object = Nothing, Optional ByVal CreateBackup As Object = Nothing, Optional ByVal AddToMru As Object = Nothing, Optional ByVal TextCodepage As Object = Nothing, Optional ByVal TextVisualLayout As Object = Nothing, Optional ByVal Local As Object = Nothing)
            ' Only the file name and format reach the workbook, and the password and other
            ' arguments are dropped. Excel applies them to the saved file.
            Book.SaveAs(Filename, FileFormat)
        End Sub

        Public ReadOnly Property PageSetup() As PageSetup
            Get
                If mPageSetup Is Nothing Then mPageSetup = New PageSetup()
                Return mPageSetup
            End Get
        End Property

        Public ReadOnly Property Hyperlinks() As Hyperlinks
            Get
                If mHyperlinks Is Nothing Then mHyperlinks = New Hyperlinks()
                Return mHyperlinks
            End Get
        End Property

        Public ReadOnly Property HPageBreaks() As New PageBreaks
        Public ReadOnly Property VPageBreaks() As New PageBreaks

    End Class

    ''' <summary>Print settings of a sheet: kept, nothing is printed.</summary>
    Public Class PageSetup
        Public Property Orientation() As Object = XlPageOrientation.xlPortrait
        Public Property PaperSize() As Object = XlPaperSize.xlPaperLetter
        Public Property LeftMargin() As Object
        Public Property RightMargin() As Object
        Public Property TopMargin() As Object
        Public Property BottomMargin() As Object
        Public Property HeaderMargin() As Object
        Public Property FooterMargin() As Object
        Public Property PrintHeadings() As Object
        Public Property PrintGridlines() As Object
        Public Property PrintComments() As Object
        Public Property PrintErrors() As Object
        Public Property CenterHorizontally() As Object
        Public Property CenterVertically() As Object
        Public Property Draft() As Object
        Public Property FirstPageNumber() As Object
        Public Property Order() As Object
        Public Property BlackAndWhite() As Object
        Public Property Zoom() As Object
        Public Property OddAndEvenPagesHeaderFooter() As Object
        Public Property DifferentFirstPageHeaderFooter() As Object
        Public Property ScaleWithDocHeaderFooter() As Object
        Public Property AlignMarginsHeaderFooter() As Object
    End Class

    Public Class Hyperlinks
        Friend ReadOnly Links As New List(Of Tuple(Of Object, String))

        Public Function Add(ByVal Anchor As Object, ByVal Address As String, Optional ByVal SubAddress As Object = Nothing, Optional ByVal ScreenTip As Object = Nothing, Optional ByVal TextToDisplay As Object = Nothing) As Object
            ' SubAddress and ScreenTip are dropped and the anchor itself is returned. Excel
            ' returns the new Hyperlink object.
            Links.Add(Tuple.Create(Anchor, Address))
            If TypeOf Anchor Is Range AndAlso TextToDisplay IsNot Nothing AndAlso Not TypeOf TextToDisplay Is System.Reflection.Missing Then DirectCast(Anchor, Range).Value = TextToDisplay
            Return Anchor
        End Function
    End Class

    ''' <summary>The page breaks of a sheet: none, as nothing is laid out in pages.</summary>
    Public Class PageBreaks
        Public ReadOnly Property Count() As Integer
            Get
                ' This is fixed at zero, while Excel counts the sheet's automatic and manual page
                ' breaks.
                Return 0
            End Get
        End Property
    End Class

End Namespace
