' A plain stand-in for Word (Microsoft.Office.Interop.Word), written for this project's runs and
' tests: there is no Word here. A document is its text: Open reads a .docx (the text of its
' paragraphs) or any other file as plain text; SaveAs writes a .docx for the Word XML formats,
' simple HTML for the HTML formats and plain text for the rest (PDF included); PrintOut prints the
' text on the printer last set (WordBasic FilePrintSetup) or the default one. Mail merge fills the
' «Field» and <<Field>> marks of the text from each record of the data file the code names.
' ApplicationClass carries the ProgId "Word.Application", so CreateObject("Word.Application")
' makes one.

Namespace Microsoft.Office.Interop.Word

    Public Enum WdAlertLevel
        wdAlertsNone = 0
        wdAlertsMessageBox = -2
        wdAlertsAll = -1
    End Enum

    Public Enum WdMeasurementUnits
        wdInches = 0
        wdCentimeters = 1
        wdMillimeters = 2
        wdPoints = 3
        wdPicas = 4
    End Enum

    Public Enum WdPaperTray
        wdPrinterDefaultBin = 0
        wdPrinterUpperBin = 1
        wdPrinterLowerBin = 2
        wdPrinterMiddleBin = 3
        wdPrinterManualFeed = 4
        wdPrinterAutomaticSheetFeed = 7
    End Enum

    Public Enum WdSaveFormat
        wdFormatDocument = 0
        wdFormatText = 2
        wdFormatRTF = 6
        wdFormatHTML = 8
        wdFormatFilteredHTML = 10
        wdFormatXMLDocument = 12
        wdFormatDocumentDefault = 16
        wdFormatPDF = 17
    End Enum

    Public Enum WdMailMergeDestination
        wdSendToNewDocument = 0
        wdSendToPrinter = 1
        wdSendToEmail = 2
        wdSendToFax = 3
    End Enum

    Public Class Application

        Private ReadOnly mDocuments As New List(Of Document)
        Private mActive As Document
        Friend Clipboard As String = ""

        Public Sub New()
            WordBasic = New WordBasic(Me)
        End Sub

        Public Property Visible() As Boolean
        Public Property DisplayAlerts() As WdAlertLevel = WdAlertLevel.wdAlertsAll
        Public Property ScreenUpdating() As Boolean = True
        Public ReadOnly Property Options() As New Options
        ''' <summary>The printer documents print on; empty for the default printer.</summary>
        Friend ActivePrinter As String = ""
        Public ReadOnly Property WordBasic() As Object

        Public ReadOnly Property Documents() As Documents
            Get
                Return New Documents(Me, mDocuments)
            End Get
        End Property

        Public ReadOnly Property ActiveDocument() As Document
            Get
                ' This throws InvalidOperationException, while Word raises a COM error when no
                ' document is open.
                If mActive Is Nothing Then Throw New InvalidOperationException("No document is open.")
                Return mActive
            End Get
        End Property

        Friend Sub Activate(ByVal document As Document)
            mActive = document
        End Sub

        Friend Sub Remove(ByVal document As Document)
            mDocuments.Remove(document)
            If mActive Is document Then mActive = mDocuments.LastOrDefault()
        End Sub

        ''' <summary>Closes every document without saving.</summary>
        Public Sub Quit(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal OriginalFormat As Object = Nothing, Optional ByVal RouteDocument As Object = Nothing)
            ' SaveChanges is ignored. In Word it decides whether documents are saved, and Word
            ' prompts when it is omitted.
            mDocuments.Clear()
            mActive = Nothing
        End Sub

    End Class

    <System.Runtime.InteropServices.ProgId("Word.Application")>
    Public Class ApplicationClass
        Inherits Application
    End Class

    ''' <summary>The late-bound WordBasic commands the code calls.</summary>
    Public Class WordBasic
        Private ReadOnly mApplication As Application

        Friend Sub New(ByVal app As Application)
            mApplication = app
        End Sub

        Public Sub FilePrintSetup(Optional ByVal Printer As String = Nothing, Optional ByVal DoNotSetAsSysDefault As Integer = 0)
            If Printer IsNot Nothing Then mApplication.ActivePrinter = Printer
        End Sub
    End Class

    ''' <summary>Word's settings: kept, no effect.</summary>
    Public Class Options
        Public Property DoNotPromptForConvert() As Boolean
        Public Property IgnoreInternetAndFileAddresses() As Boolean
        Public Property MapPaperSize() As Boolean
        Public Property LocalNetworkFile() As Boolean
        Public Property MeasurementUnit() As WdMeasurementUnits
        Public Property BackgroundOpen() As Boolean
        Public Property BackgroundSave() As Boolean
        Public Property SaveNormalPrompt() As Boolean
        Public Property SavePropertiesPrompt() As Boolean
        Public Property SaveInterval() As Integer
        Public Property FormatScanning() As Boolean
    End Class

    Public Class Documents
        Implements IEnumerable

        Private ReadOnly mApplication As Application
        Private ReadOnly mList As List(Of Document)

        Friend Sub New(ByVal app As Application, ByVal list As List(Of Document))
            mApplication = app
            mList = list
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Document
            Get
                ' A name that matches no open document throws InvalidOperationException from
                ' First, and a number out of range throws ArgumentOutOfRangeException. Word raises
                ' a COM error for both.
                If TypeOf Index Is String Then Return mList.First(Function(d) String.Equals(d.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return mList(CInt(Index) - 1)
            End Get
        End Property

        Friend Function AddDocument(ByVal text As String, ByVal name As String) As Document
            Dim document As New DocumentClass()
            document.Init(mApplication, text, name)
            mList.Add(document)
            mApplication.Activate(document)
            Return document
        End Function

        ''' <summary>A new document: empty, or the text of the file Template names.</summary>
        Public Function Add(Optional ByVal Template As Object = Nothing, Optional ByVal NewTemplate As Object = Nothing, Optional ByVal DocumentType As Object = Nothing, Optional ByVal Visible As Object = Nothing) As Document
            Dim text As String = If(TypeOf Template Is String AndAlso IO.File.Exists(CStr(Template)), DocumentFile.ReadText(CStr(Template)), "")
            ' The number follows the current count. After Document2 of two is closed, the next new
            ' document is named Document2 again, while Word keeps counting up to Document3.
            Return AddDocument(text, "Document" & (mList.Count + 1))
        End Function

        Public Function Open(ByVal FileName As Object, Optional ByVal ConfirmConversions As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing, Optional ByVal AddToRecentFiles As Object = Nothing, Optional ByVal PasswordDocument As Object = Nothing, Optional ByVal PasswordTemplate As Object = Nothing, Optional ByVal Revert As Object = Nothing, Optional ByVal WritePasswordDocument As Object = Nothing, Optional ByVal WritePasswordTemplate As Object = Nothing, Optional ByVal Format As Object = Nothing, Optional ByVal Encoding As Object = Nothing, Optional ByVal Visible As Object = Nothing, Optional ByVal OpenAndRepair As Object = Nothing, Optional ByVal DocumentDirection As Object = Nothing, Optional ByVal NoEncodingDialog As Object = Nothing, Optional ByVal XMLTransform As Object = Nothing) As Document
            Dim path As String = IO.Path.GetFullPath(CStr(FileName))
            ' ReadOnly, the passwords, Format and Visible are ignored, though Word applies them.
            Dim document As Document = AddDocument(DocumentFile.ReadText(path), IO.Path.GetFileName(path))
            document.FullName = path
            Return document
        End Function

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal OriginalFormat As Object = Nothing, Optional ByVal RouteDocument As Object = Nothing)
            For Each document As Document In mList.ToArray()
                document.Close(SaveChanges)
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.ToArray().GetEnumerator()
        End Function

    End Class

    Public Class Document

        Private mApplication As Application
        Private mMailMerge As MailMerge
        Friend Text As String = ""

        Friend Sub Init(ByVal app As Application, ByVal text As String, ByVal name As String)
            mApplication = app
            Me.Text = text
            Me.Name = name
            FullName = name
        End Sub

        Public Property Name() As String
        Public Property FullName() As String
        Public ReadOnly Property PageSetup() As New PageSetup

        Public ReadOnly Property Application() As Application
            Get
                Return mApplication
            End Get
        End Property

        Public ReadOnly Property MailMerge() As MailMerge
            Get
                If mMailMerge Is Nothing Then mMailMerge = New MailMerge(Me)
                Return mMailMerge
            End Get
        End Property

        Public ReadOnly Property Content() As Range
            Get
                Return New Range(Me, 0, Text.Length)
            End Get
        End Property

        Public Function Range(Optional ByVal Start As Object = Nothing, Optional ByVal [End] As Object = Nothing) As Range
            Dim s As Integer = If(Start Is Nothing OrElse TypeOf Start Is System.Reflection.Missing, 0, CInt(Start))
            Dim e As Integer = If([End] Is Nothing OrElse TypeOf [End] Is System.Reflection.Missing, Text.Length, CInt([End]))
            Return New Range(Me, s, e)
        End Function

        Public Sub Activate()
            mApplication.Activate(Me)
        End Sub

        Public Sub SaveAs(Optional ByVal FileName As Object = Nothing, Optional ByVal FileFormat As Object = Nothing, Optional ByVal LockComments As Object = Nothing, Optional ByVal Password As Object = Nothing, Optional ByVal AddToRecentFiles As Object = Nothing, Optional ByVal WritePassword As Object = Nothing, Optional ByVal ReadOnlyRecommended As Object = Nothing, Optional ByVal EmbedTrueTypeFonts As Object = Nothing, Optional ByVal SaveNativePictureFormat As Object = Nothing, Optional ByVal SaveFormsData As Object = Nothing, Optional ByVal SaveAsAOCELetter As Object = Nothing, Optional ByVal Encoding As Object = Nothing, Optional ByVal InsertLineBreaks As Object = Nothing, Optional ByVal AllowSubstitutions As Object = Nothing, Optional ByVal LineEnding As Object = Nothing, Optional ByVal AddBiDiMarks As Object = Nothing)
            If FileName IsNot Nothing AndAlso Not TypeOf FileName Is System.Reflection.Missing Then FullName = IO.Path.GetFullPath(CStr(FileName))
            Name = IO.Path.GetFileName(FullName)
            ' An omitted format becomes -1. Save then writes a .docx only when the name ends in
            ' .docx, and plain text otherwise. Word keeps the document's current format.
            Dim format As Integer = If(FileFormat Is Nothing OrElse TypeOf FileFormat Is System.Reflection.Missing, -1, CInt(FileFormat))
            DocumentFile.Save(Text, FullName, format)
        End Sub

        Public Sub Save()
            SaveAs()
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal OriginalFormat As Object = Nothing, Optional ByVal RouteDocument As Object = Nothing)
            ' Saving happens for any SaveChanges that CBool turns True, so both wdSaveChanges (-1)
            ' and wdPromptToSaveChanges (-2) save without a prompt. An omitted value closes
            ' without saving, where Word would prompt.
            If SaveChanges IsNot Nothing AndAlso Not TypeOf SaveChanges Is System.Reflection.Missing AndAlso CBool(SaveChanges) Then Save()
            mApplication.Remove(Me)
        End Sub

        Public Sub PrintOut(Optional ByVal Background As Object = Nothing, Optional ByVal Append As Object = Nothing, Optional ByVal Range As Object = Nothing, Optional ByVal OutputFileName As Object = Nothing, Optional ByVal From As Object = Nothing, Optional ByVal [To] As Object = Nothing, Optional ByVal Item As Object = Nothing, Optional ByVal Copies As Object = Nothing, Optional ByVal Pages As Object = Nothing, Optional ByVal PageType As Object = Nothing, Optional ByVal PrintToFile As Object = Nothing, Optional ByVal Collate As Object = Nothing, Optional ByVal FileName As Object = Nothing)
            Dim n As Integer = If(Copies Is Nothing OrElse TypeOf Copies Is System.Reflection.Missing, 1, CInt(Copies))
            ' Only Copies is used and the whole text is printed. Range, From, To, Pages and the
            ' print-to-file arguments are ignored, though Word honours them.
            DocumentFile.Print(Text, Name, mApplication.ActivePrinter, n)
        End Sub

    End Class

    Public Class DocumentClass
        Inherits Document

        Public Sub New()
            Init(New ApplicationClass(), "", "Document1")
        End Sub
    End Class

    Public Class Dialog
    End Class

    ''' <summary>Paper trays: kept, the default tray is used.</summary>
    Public Class PageSetup
        Public Property FirstPageTray() As WdPaperTray
        Public Property OtherPagesTray() As WdPaperTray
    End Class

    ''' <summary>A stretch of a document's text, from Start up to End.</summary>
    Public Class Range

        Private ReadOnly mDocument As Document

        Friend Sub New(ByVal document As Document, ByVal start As Integer, ByVal [end] As Integer)
            mDocument = document
            Me.Start = Math.Max(0, Math.Min(start, document.Text.Length))
            Me.End = Math.Max(Me.Start, Math.Min([end], document.Text.Length))
        End Sub

        Public Property Start() As Integer
        Public Property [End]() As Integer

        Public Property Text() As String
            Get
                Return mDocument.Text.Substring(Start, [End] - Start)
            End Get
            Set(ByVal value As String)
                mDocument.Text = mDocument.Text.Substring(0, Start) & value & mDocument.Text.Substring([End])
                [End] = Start + If(value, "").Length
            End Set
        End Property

        ''' <summary>
        ''' This is empty and nothing becomes selected, unlike Word, which makes the range the
        ''' selection.
        ''' </summary>
        Public Sub [Select]()
        End Sub

        Public Sub Copy()
            ' Copy and Paste share a string kept on this Application, not the system clipboard
            ' Word uses, so no formatting is carried.
            mDocument.Application.Clipboard = Text
        End Sub

        Public Sub Paste()
            Text = mDocument.Application.Clipboard
        End Sub

    End Class

    ''' <summary>Mail merge of a document with a comma-separated data file: the first line holds
    ''' the field names, each later line one record (values may be in double quotes and span lines).</summary>
    Public Class MailMerge

        Private ReadOnly mDocument As Document
        Private mFields As New List(Of String)
        Private mRecords As New List(Of List(Of String))

        Friend Sub New(ByVal document As Document)
            mDocument = document
        End Sub

        Public Property SuppressBlankLines() As Boolean
        Public Property Destination() As WdMailMergeDestination = WdMailMergeDestination.wdSendToNewDocument

        Public Sub OpenDataSource(ByVal Name As String, Optional ByVal Format As Object = Nothing, Optional ByVal ConfirmConversions As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing, Optional ByVal LinkToSource As Object = Nothing, Optional ByVal AddToRecentFiles As Object = Nothing, Optional ByVal PasswordDocument As Object = Nothing, Optional ByVal PasswordTemplate As Object = Nothing, Optional ByVal Revert As Object = Nothing, Optional ByVal WritePasswordDocument As Object = Nothing, Optional ByVal WritePasswordTemplate As Object = Nothing, Optional ByVal Connection As Object = Nothing, Optional ByVal SQLStatement As Object = Nothing, Optional ByVal SQLStatement1 As Object = Nothing, Optional ByVal OpenExclusive As Object = Nothing, Optional ByVal SubType As Object = Nothing)
            ' One parser over the whole file: a quoted value (a mailing address) may hold line breaks.
            Dim rows As New List(Of List(Of String))
            ' Name is always read as comma-separated text. Connection, SQLStatement and Format are
            ' ignored, while Word can open other data sources through them.
            Using parser As New FileIO.TextFieldParser(Name)
                parser.SetDelimiters(",")
                parser.HasFieldsEnclosedInQuotes = True
                While Not parser.EndOfData
                    rows.Add(parser.ReadFields().ToList())
                End While
            End Using
            mFields = If(rows.Count = 0, New List(Of String), rows(0))
            mRecords = rows.Skip(1).ToList()
        End Sub

        ''' <summary>The text of the document once per record, with each field mark replaced by the
        ''' record's value; records are separated by a form feed (a page break).</summary>
        Friend Function Merge() As String
            Dim pages As New List(Of String)
            For Each record In mRecords
                Dim text As String = mDocument.Text
                For i As Integer = 0 To mFields.Count - 1
                    Dim value As String = If(i < record.Count, record(i), "")
                    text = text.Replace("«" & mFields(i) & "»", value).Replace("<<" & mFields(i) & ">>", value)
                Next
                If SuppressBlankLines Then text = String.Join(vbCrLf, text.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None).Where(Function(l) l.Trim().Length > 0))
                pages.Add(text)
            Next
            Return String.Join(vbFormFeed, pages)
        End Function

        ''' <summary>To a new document (which becomes the active document) or to the printer.</summary>
        Public Sub Execute(Optional ByVal Pause As Object = Nothing)
            Dim merged As String = Merge()
            ' Only wdSendToPrinter prints. wdSendToEmail and wdSendToFax also produce a new
            ' document, where Word would send messages.
            If Destination = WdMailMergeDestination.wdSendToPrinter Then
                DocumentFile.Print(merged, mDocument.Name, mDocument.Application.ActivePrinter, 1)
            Else
                mDocument.Application.Documents.AddDocument(merged, "Letters" & mDocument.Application.Documents.Count)
            End If
        End Sub

    End Class

End Namespace
