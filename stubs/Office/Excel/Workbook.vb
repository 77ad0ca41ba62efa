' A plain stand-in for Excel (Microsoft.Office.Interop.Excel), written for this project's runs and
' tests: there is no Excel here. A workbook is saved (whatever the extension or format asked for)
' as an XML spreadsheet: one Worksheet element per sheet, a Row per row in use and a Cell with a
' typed Data value per cell (formulas as their text in ss:Formula); the values a sheet keeps under
' defined names follow in a sheet of their own ("<sheet> names": name, value). Excel opens such a
' file. Open reads that form back (named values as text); a file it cannot read (a template in
' Excel's own format) opens as an empty workbook that makes each sheet the code asks for by name.

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' Keeps a workbook's ordered sheet list, its active sheet and its selection in fields that
    ''' Sheets shares by reference. Sheets adds, selects and deletes through the book's Friend
    ''' helpers, and each of those updates the active sheet and the selection together. WorkbookFile
    ''' writes the whole book out on Save, SaveAs and SaveCopyAs, and Load fills a book from such a
    ''' file.
    ''' </summary>
    Public MustInherit Class _Workbook

        Friend ReadOnly SheetList As New List(Of Worksheet)
        Friend ReadOnly Selected As New List(Of Worksheet)
        Friend Active As Worksheet
        ' True for a workbook opened from a file that could not be read: Sheets(name) then makes
        ' the sheet.
        Friend MakesSheets As Boolean
        Private mApplication As Application
        Private mWindow As Window

        Friend Sub Init(ByVal app As Application, ByVal name As String)
            mApplication = app
            Me.Name = name
            FullName = name
            mWindow = New Window(Me)
        End Sub

        Public Property Name() As String
        Public Property FullName() As String

        Public ReadOnly Property Path() As String
            Get
                Return If(IO.Path.IsPathRooted(FullName), IO.Path.GetDirectoryName(FullName), "")
            End Get
        End Property

        Public ReadOnly Property Application() As Application
            Get
                Return mApplication
            End Get
        End Property

        Public ReadOnly Property Worksheets() As Sheets
            Get
                Return New Sheets(Me, SheetList)
            End Get
        End Property

        Public ReadOnly Property Sheets() As Sheets
            Get
                Return Worksheets
            End Get
        End Property

        Public ReadOnly Property ActiveSheet() As Object
            Get
                Return Active
            End Get
        End Property

        Public ReadOnly Property Windows() As Windows
            Get
                Return New Windows(New List(Of Window) From {mWindow})
            End Get
        End Property

        Friend ReadOnly Property Window() As Window
            Get
                Return mWindow
            End Get
        End Property

        Friend Function AddSheet(ByVal name As String, Optional ByVal index As Integer = -1) As Worksheet
            Dim sheet As New Worksheet(Me, name)
            If index < 0 OrElse index > SheetList.Count Then SheetList.Add(sheet) Else SheetList.Insert(index, sheet)
            Return sheet
        End Function

        Friend Function NewSheetName() As String
            Dim n As Integer = 1
            Do While SheetList.Any(Function(s) String.Equals(s.Name, "Sheet" & n, StringComparison.OrdinalIgnoreCase))
                n += 1
            Loop
            Return "Sheet" & n
        End Function

        Friend Sub ActivateSheet(ByVal sheet As Worksheet)
            Active = sheet
            Selected.Clear()
            Selected.Add(sheet)
            If mApplication IsNot Nothing Then mApplication.ActivateBook(Me)
        End Sub

        ''' <summary>
        ''' Nothing here stops the last sheet from being removed, so a book can be left with no
        ''' sheets, which Excel does not allow.
        ''' </summary>
        Friend Sub RemoveSheet(ByVal sheet As Worksheet)
            SheetList.Remove(sheet)
            Selected.Remove(sheet)
            If Active Is sheet Then Active = SheetList.FirstOrDefault()
            If Selected.Count = 0 AndAlso Active IsNot Nothing Then Selected.Add(Active)
        End Sub

        Public Sub Activate()
            If mApplication IsNot Nothing Then mApplication.ActivateBook(Me)
        End Sub

        Public Sub Save()
            If Not IO.Path.IsPathRooted(FullName) Then FullName = IO.Path.Combine(Environment.CurrentDirectory, Name)
            WorkbookFile.Save(Me, FullName)
        End Sub

        ''' <summary>
        ''' Password, WriteResPassword, AccessMode and the other options after Filename are ignored,
        ''' so a file saved with a password here opens without one, unlike Excel.
        ''' </summary>
        Public Sub SaveAs(Optional ByVal Filename As Object = Nothing, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Password As Object = Nothing, Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal ReadOnlyRecommended As Object = Nothing, Optional ByVal CreateBackup As Object = Nothing, Optional ByVal AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange, Optional ByVal ConflictResolution As Object = Nothing, Optional ByVal AddToMru As Object = Nothing, Optional ByVal TextCodepage As Object = Nothing, Optional ByVal TextVisualLayout As Object = Nothing, Optional ByVal Local As Object = Nothing)
            If Filename IsNot Nothing AndAlso Not TypeOf Filename Is System.Reflection.Missing Then
                FullName = IO.Path.GetFullPath(CStr(Filename))
                Name = IO.Path.GetFileName(FullName)
            End If
            Save()
        End Sub

        Public Sub SaveCopyAs(Optional ByVal Filename As Object = Nothing)
            WorkbookFile.Save(Me, IO.Path.GetFullPath(CStr(Filename)))
        End Sub

        ''' <summary>
        ''' When SaveChanges is left out, the book closes without saving, whereas Excel asks the
        ''' user about unsaved changes when alerts are shown.
        ''' </summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing, Optional ByVal RouteWorkbook As Object = Nothing)
            If SaveChanges IsNot Nothing AndAlso Not TypeOf SaveChanges Is System.Reflection.Missing AndAlso CBool(SaveChanges) Then
                If Filename IsNot Nothing AndAlso Not TypeOf Filename Is System.Reflection.Missing Then SaveAs(Filename) Else Save()
            End If
            If mApplication IsNot Nothing Then mApplication.CloseBook(Me)
        End Sub

    End Class

    Public Class Workbook
        Inherits _Workbook
    End Class

    ''' <summary>The sheets of a workbook (or the selected ones): by name or by 1-based index.</summary>
    Public Class Sheets
        Implements IEnumerable

        Private ReadOnly mBook As _Workbook
        Private ReadOnly mList As List(Of Worksheet)

        Friend Sub New(ByVal book As _Workbook, ByVal list As List(Of Worksheet))
            mBook = book
            mList = list
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                If TypeOf Index Is String Then
                    Dim sheet As Worksheet = mList.FirstOrDefault(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If sheet Is Nothing AndAlso mBook.MakesSheets AndAlso mList Is mBook.SheetList Then sheet = mBook.AddSheet(CStr(Index))
                    ' A name that matches no sheet raises ArgumentException in this stub, where
                    ' Excel's interop raises a COMException.
                    If sheet Is Nothing Then Throw New ArgumentException("No sheet named " & CStr(Index) & ".", "Index")
                    Return sheet
                End If
                Return mList(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return mList.Count
            End Get
        End Property

        ''' <summary>New sheets go before Before, after After, or else before the active sheet;
        ''' the last one made becomes the active sheet.</summary>
        Public Function Add(Optional ByVal Before As Object = Nothing, Optional ByVal After As Object = Nothing, Optional ByVal Count As Object = Nothing, Optional ByVal Type As Object = Nothing) As Worksheet
            Dim index As Integer
            If TypeOf Before Is Worksheet Then
                index = mBook.SheetList.IndexOf(DirectCast(Before, Worksheet))
            ElseIf TypeOf After Is Worksheet Then
                index = mBook.SheetList.IndexOf(DirectCast(After, Worksheet)) + 1
            Else
                index = Math.Max(0, mBook.SheetList.IndexOf(mBook.Active))
            End If
            Dim sheet As Worksheet = Nothing
            ' Type is ignored, so only worksheets are made, whereas Excel can also add other kinds
            ' of sheet.
            For i As Integer = 1 To If(Count Is Nothing OrElse TypeOf Count Is System.Reflection.Missing, 1, CInt(Count))
                sheet = mBook.AddSheet(mBook.NewSheetName(), index)
            Next
            mBook.ActivateSheet(sheet)
            Return sheet
        End Function

        Public Sub Delete()
            For Each sheet As Worksheet In mList.ToArray()
                sheet.Delete()
            Next
        End Sub

        ''' <summary>
        ''' Replace is ignored and the selection is always replaced; in Excel, Replace set to False
        ''' adds these sheets to the current selection.
        ''' </summary>
        Public Sub [Select](Optional ByVal Replace As Object = Nothing)
            If mList.Count > 0 Then mBook.ActivateSheet(mList(0))
            For Each sheet As Worksheet In mList.Skip(1)
                mBook.Selected.Add(sheet)
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.ToArray().GetEnumerator()
        End Function

    End Class

    Friend Module WorkbookFile

        Private ReadOnly ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"

        Friend Sub Save(ByVal book As _Workbook, ByVal path As String)
            Dim root As New XElement(ss + "Workbook", New XAttribute(XNamespace.Xmlns + "ss", ss.NamespaceName))
            For Each sheet As Worksheet In book.SheetList
                Dim table As New XElement(ss + "Table")
                For Each row In sheet.UsedCells().GroupBy(Function(t) t.Item1)
                    Dim rowElement As New XElement(ss + "Row", New XAttribute(ss + "Index", row.Key))
                    For Each t In row
                        rowElement.Add(CellElement(t.Item2, sheet.GetCell(t.Item1, t.Item2)))
                    Next
                    table.Add(rowElement)
                Next
                root.Add(New XElement(ss + "Worksheet", New XAttribute(ss + "Name", sheet.Name), table))
                If sheet.Named.Count > 0 Then
                    Dim names As New XElement(ss + "Table")
                    For Each n In sheet.Named
                        names.Add(New XElement(ss + "Row", CellElement(1, n.Key), CellElement(2, n.Value)))
                    Next
                    root.Add(New XElement(ss + "Worksheet", New XAttribute(ss + "Name", sheet.Name & " names"), names))
                End If
            Next
            Dim folder As String = IO.Path.GetDirectoryName(path)
            If folder.Length > 0 Then IO.Directory.CreateDirectory(folder)
            Dim document As New XDocument(New XDeclaration("1.0", "utf-8", Nothing), New XProcessingInstruction("mso-application", "progid=""Excel.Sheet"""), root)
            document.Save(path)
        End Sub

        Private Function CellElement(ByVal column As Integer, ByVal value As Object) As XElement
            Dim cell As New XElement(ss + "Cell", New XAttribute(ss + "Index", column))
            Dim text As String = TryCast(value, String)
            If text IsNot Nothing AndAlso text.StartsWith("=") Then
                cell.Add(New XAttribute(ss + "Formula", text))
                Return cell
            End If
            Dim type As String = "String"
            Dim data As String
            Select Case System.Type.GetTypeCode(If(value Is Nothing, GetType(String), value.GetType()))
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    type = "Number" : data = Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
                Case TypeCode.DateTime
                    type = "DateTime" : data = CDate(value).ToString("yyyy-MM-ddTHH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture)
                Case TypeCode.Boolean
                    type = "Boolean" : data = If(CBool(value), "1", "0")
                Case Else
                    data = Convert.ToString(value)
            End Select
            cell.Add(New XElement(ss + "Data", New XAttribute(ss + "Type", type), data))
            Return cell
        End Function

        ''' <summary>Fills the book from an XML spreadsheet; False when the file is of another kind.</summary>
        Friend Function Load(ByVal book As _Workbook, ByVal path As String) As Boolean
            Dim root As XElement
            Try
                root = XDocument.Load(path).Root
            Catch ex As Exception
                Return False
            End Try
            If root Is Nothing OrElse root.Name <> ss + "Workbook" Then Return False
            For Each ws As XElement In root.Elements(ss + "Worksheet")
                Dim name As String = CStr(ws.Attribute(ss + "Name"))
                Dim owner As Worksheet = book.SheetList.FirstOrDefault(Function(s) name = s.Name & " names")
                If owner IsNot Nothing Then
                    For Each row As XElement In ws.Elements(ss + "Table").Elements(ss + "Row")
                        Dim pair = row.Elements(ss + "Cell").Select(Function(c) c.Element(ss + "Data")).ToList()
                        If pair.Count = 2 AndAlso pair(0) IsNot Nothing AndAlso pair(1) IsNot Nothing Then owner.SetNamed(pair(0).Value, pair(1).Value)
                    Next
                    Continue For
                End If
                Dim sheet As Worksheet = book.AddSheet(name)
                Dim r As Integer = 0
                For Each row As XElement In ws.Elements(ss + "Table").Elements(ss + "Row")
                    r = If(row.Attribute(ss + "Index") IsNot Nothing, CInt(row.Attribute(ss + "Index")), r + 1)
                    Dim c As Integer = 0
                    For Each cell As XElement In row.Elements(ss + "Cell")
                        c = If(cell.Attribute(ss + "Index") IsNot Nothing, CInt(cell.Attribute(ss + "Index")), c + 1)
                        Dim data As XElement = cell.Element(ss + "Data")
                        If cell.Attribute(ss + "Formula") IsNot Nothing Then
                            sheet.SetCell(r, c, CStr(cell.Attribute(ss + "Formula")))
                        ElseIf data IsNot Nothing Then
                            Select Case CStr(data.Attribute(ss + "Type"))
                                Case "Number" : sheet.SetCell(r, c, Double.Parse(data.Value, Globalization.CultureInfo.InvariantCulture))
                                Case "DateTime" : sheet.SetCell(r, c, Date.Parse(data.Value, Globalization.CultureInfo.InvariantCulture))
                                Case "Boolean" : sheet.SetCell(r, c, data.Value = "1")
                                Case Else : sheet.SetCell(r, c, data.Value)
                            End Select
                        End If
                    Next
                Next
            Next
            Return book.SheetList.Count > 0
        End Function

    End Module

End Namespace
