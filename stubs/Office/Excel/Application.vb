' A plain stand-in for Excel (Microsoft.Office.Interop.Excel), written for this project's runs and
' tests: there is no Excel here. The application keeps its workbooks in memory; nothing is shown,
' and a workbook reaches a file only when the code saves it. ApplicationClass carries the ProgId
' "Excel.Application", so CreateObject("Excel.Application") makes one.

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' Unlike Excel's Application, Hwnd gives 0 here rather than the handle of a main window.
    ''' </summary>
    Public MustInherit Class _Application

        Private ReadOnly mBooks As New List(Of Workbook)
        Private mActiveBook As Workbook
        Private mSelection As Range
        Private mBookCount As Integer
        Friend Clipboard As Range

        Private ReadOnly Property Self() As Application
            Get
                Return DirectCast(Me, Application)
            End Get
        End Property

        Public Property Visible() As Boolean
        Public Property DisplayAlerts() As Boolean = True
        Public Property ScreenUpdating() As Boolean = True
        Public Property EnableEvents() As Boolean = True
        Public Property EnableAnimations() As Boolean = True
        Public Property EnableLargeOperationAlert() As Boolean = True
        Public Property EnableSound() As Boolean
        Public Property UserControl() As Boolean
        Public Property Caption() As Object = "Microsoft Excel"
        Public Property DefaultSaveFormat() As XlFileFormat = XlFileFormat.xlWorkbookDefault
        Public Property WindowState() As XlWindowState = XlWindowState.xlNormal
        Public Property SheetsInNewWorkbook() As Integer = 3
        Public Property CutCopyMode() As Object = False

        ''' <summary>No window: 0.</summary>
        Public ReadOnly Property Hwnd() As Integer
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property Application() As Application
            Get
                Return Self
            End Get
        End Property

        Public ReadOnly Property Workbooks() As Workbooks
            Get
                Return New Workbooks(Self, mBooks)
            End Get
        End Property

        Public ReadOnly Property ActiveWorkbook() As Workbook
            Get
                Return mActiveBook
            End Get
        End Property

        Public ReadOnly Property ActiveSheet() As Object
            Get
                Return If(mActiveBook Is Nothing, Nothing, mActiveBook.Active)
            End Get
        End Property

        Private ReadOnly Property Sheet() As Worksheet
            Get
                Dim s As Worksheet = DirectCast(ActiveSheet, Worksheet)
                If s Is Nothing Then Throw New InvalidOperationException("There is no active sheet.")
                Return s
            End Get
        End Property

        Public ReadOnly Property Sheets() As Sheets
            Get
                Return If(mActiveBook Is Nothing, Nothing, mActiveBook.Sheets)
            End Get
        End Property

        Public ReadOnly Property Worksheets() As Sheets
            Get
                Return Sheets
            End Get
        End Property

        ''' <summary>The range last selected; else the first cell of the active sheet.</summary>
        Public ReadOnly Property Selection() As Object
            Get
                If mSelection IsNot Nothing AndAlso mSelection.Sheet Is ActiveSheet Then Return mSelection
                Return If(ActiveSheet Is Nothing, Nothing, Sheet.Cells(1, 1))
            End Get
        End Property

        Public ReadOnly Property ActiveCell() As Range
            Get
                Dim r As Range = TryCast(Selection, Range)
                Return If(r Is Nothing, Nothing, r.Cells(1, 1))
            End Get
        End Property

        Public ReadOnly Property ActiveWindow() As Window
            Get
                Return If(mActiveBook Is Nothing, Nothing, mActiveBook.Window)
            End Get
        End Property

        Public ReadOnly Property Windows() As Windows
            Get
                Return New Windows(mBooks.Select(Function(b) b.Window).ToList())
            End Get
        End Property

        Public ReadOnly Property Cells() As Range
            Get
                Return Sheet.Cells
            End Get
        End Property

        Public ReadOnly Property Rows() As Range
            Get
                Return Sheet.Rows
            End Get
        End Property

        Public ReadOnly Property Columns() As Range
            Get
                Return Sheet.Columns
            End Get
        End Property

        Public Function Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Return Sheet.Range(Cell1, Cell2)
        End Function

        Public Function InchesToPoints(ByVal Inches As Double) As Double
            Return Inches * 72
        End Function

        ''' <summary>Nothing is calculated: formulas are kept as text.</summary>
        Public Sub Calculate()
        End Sub

        ''' <summary>Closes every workbook without saving.</summary>
        Public Sub Quit()
            ' Unlike Excel's Quit, nothing prompts and DisplayAlerts is not read here. The
            ' application object stays usable, and later calls start with no workbooks.
            mBooks.Clear()
            mActiveBook = Nothing
            mSelection = Nothing
        End Sub

        Friend Sub SetSelection(ByVal r As Range)
            mSelection = r
        End Sub

        Friend Function NewBook(ByVal name As String) As Workbook
            Dim book As New Workbook()
            mBookCount += 1
            book.Init(Self, If(name, "Book" & mBookCount))
            mBooks.Add(book)
            Return book
        End Function

        Friend Sub ActivateBook(ByVal book As Workbook)
            mActiveBook = book
        End Sub

        Friend Sub CloseBook(ByVal book As _Workbook)
            mBooks.Remove(DirectCast(book, Workbook))
            If mActiveBook Is book Then mActiveBook = mBooks.LastOrDefault()
        End Sub

    End Class

    Public Class Application
        Inherits _Application
    End Class

    <System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Implements IEnumerable

        Private ReadOnly mApplication As Application
        Private ReadOnly mList As List(Of Workbook)

        Friend Sub New(ByVal app As Application, ByVal list As List(Of Workbook))
            mApplication = app
            mList = list
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Workbook
            Get
                ' An unknown name throws InvalidOperationException here, and a number out of range
                ' throws ArgumentOutOfRangeException, where Excel raises a COM error for both.
                If TypeOf Index Is String Then Return mList.First(Function(b) String.Equals(b.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return mList(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return mList.Count
            End Get
        End Property

        ''' <summary>A new workbook with SheetsInNewWorkbook empty sheets, or a copy of the
        ''' workbook file Template names.</summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim book As Workbook = mApplication.NewBook(Nothing)
            ' A Template string naming no file gives a plain new book with one sheet here, where
            ' Excel raises an error. A numeric XlWBATemplate value is ignored, so the book gets
            ' SheetsInNewWorkbook sheets rather than the single sheet Excel makes for
            ' xlWBATWorksheet.
            If TypeOf Template Is String AndAlso IO.File.Exists(CStr(Template)) Then WorkbookFile.Load(book, CStr(Template))
            Do While book.SheetList.Count < Math.Max(1, If(TypeOf Template Is String, 1, mApplication.SheetsInNewWorkbook))
                book.AddSheet(book.NewSheetName())
            Loop
            book.ActivateSheet(book.SheetList(0))
            Return book
        End Function

        Public Function Open(ByVal Filename As String, Optional ByVal UpdateLinks As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing, Optional ByVal Format As Object = Nothing, Optional ByVal Password As Object = Nothing, Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal IgnoreReadOnlyRecommended As Object = Nothing, Optional ByVal Origin As Object = Nothing, Optional ByVal Delimiter As Object = Nothing, Optional ByVal Editable As Object = Nothing, Optional ByVal Notify As Object = Nothing, Optional ByVal Converter As Object = Nothing, Optional ByVal AddToMru As Object = Nothing, Optional ByVal Local As Object = Nothing, Optional ByVal CorruptLoad As Object = Nothing) As Workbook
            Dim path As String = IO.Path.GetFullPath(Filename)
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("'" & Filename & "' could not be found.", Filename)
            Dim book As Workbook = mApplication.NewBook(IO.Path.GetFileName(path))
            book.FullName = path
            If Not WorkbookFile.Load(book, path) Then
                book.MakesSheets = True
                book.AddSheet("Sheet1")
            End If
            book.ActivateSheet(book.SheetList(0))
            Return book
        End Function

        Public Sub Close()
            For Each book As Workbook In mList.ToArray()
                ' Each book closes without saving and without a prompt, whatever DisplayAlerts
                ' says; Excel asks about unsaved books unless alerts are off.
                book.Close(False)
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.ToArray().GetEnumerator()
        End Function

    End Class

    ''' <summary>The window of a workbook: its settings are kept, nothing is shown.</summary>
    Public Class Window

        Private ReadOnly mBook As _Workbook

        Friend Sub New(ByVal book As _Workbook)
            mBook = book
        End Sub

        Public Property WindowState() As Object = XlWindowState.xlNormal
        Public Property Visible() As Object = True
        Public Property FreezePanes() As Object = False
        Public Property Zoom() As Object = 100
        Public Property Caption() As Object

        Public ReadOnly Property Selection() As Object
            Get
                Return If(mBook.Application Is Nothing, Nothing, mBook.Application.Selection)
            End Get
        End Property

        Public ReadOnly Property SelectedSheets() As Sheets
            Get
                Return New Sheets(mBook, New List(Of Worksheet)(mBook.Selected))
            End Get
        End Property

        Public Function Activate() As Object
            mBook.Activate()
            Return True
        End Function

    End Class

    Public Class Windows
        Implements IEnumerable

        Private ReadOnly mList As List(Of Window)

        Friend Sub New(ByVal list As List(Of Window))
            mList = list
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Window
            Get
                ' The index must be a number: a window caption fails in CInt here, where Excel
                ' accepts the caption.
                Return mList(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function

    End Class

End Namespace
