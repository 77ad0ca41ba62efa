' Runs Word mail merges that print, and can also save, one record at a time. CreateReport drives
' Word directly: for each business object it opens the template, writes a one-record
' comma-separated text file, attaches it as the merge data source, prints, and can merge again
' into a new document that it saves. Merge instead hands each record to a
' MailMergeDocumentGenerator and blocks on a shared AutoResetEvent, which the generator's
' completion, exception and cancellation handlers set. The printer, tray, template, output and
' filename-property settings must be assigned before any run, because every public entry point
' validates them through Verify.
Imports System.Reflection
Imports System.Threading
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports System.Windows.Forms
Imports System.Configuration
Imports Ralrivel.Common

Namespace Global.WIC.MailMerge
Public Class MailMergeEngine

    Private mPrinterName As String
    ''' <summary>
    ''' -1 means no tray is chosen. Merge passes the tray to the generator only when it is zero or
    ''' more, while the Word-based methods always hand it to OfficeAutomation.SetPrinter.
    ''' </summary>
    Private mPrinterTrayID As Int32 = -1
    Private mOutputPath As String
    Private mTemplatePath As String
    Private mOutputFilenameProperty As String
    Private mDocumentFilenameProperty As String
    ''' <summary>
    ''' When non-empty, every record uses this template file. When empty, CreateReport and Merge
    ''' read the template name from each record's DocumentFilenameProperty. CreateReport(String) and
    ''' PrintDocument always use this value.
    ''' </summary>
    Private mDocumentFilename As String = ""
    Private mSaveOutput As Boolean = True
    Private App As Word.ApplicationClass
    Private Doc As Word.DocumentClass
    Private mSignalComplete As Threading.AutoResetEvent
    ''' <summary>
    ''' Appending .txt gives a path different from the file that GetTempFileName itself creates.
    ''' Each run deletes and rewrites this one path before use and deletes it again when done.
    ''' </summary>
    Private ReadOnly TempFilename As String = IO.Path.GetTempFileName & ".txt"
    Private Const InvalidPrinter As String = "Printername is invalid."
    Private Const InvalidWordTemplate As String = "MS Word template folder not found."
    Private Const InvalidOutputFilename As String = "Invalid output file name."
    Private Const InvalidDatasource As String = "Invalid data source."
    Private Const InvalidFieldMapping As String = "Invalid mail merge field mapping."
    Private Const InvalidOutputDirectory As String = "Invalid output directory."
    ''' <summary>
    ''' Written after every header name and after every value, including the last one on each line.
    ''' </summary>
    Private Const FieldSeparator As Char = ","c
    Public Event ExceptionOccured(ByVal sender As Object, ByVal ex As Exception)
    Private mWorker As System.ComponentModel.BackgroundWorker = Nothing


    Public Property PrinterName() As String
        Get
            Return Me.mPrinterName
        End Get
        Set(ByVal Value As String)
            Me.mPrinterName = Value
        End Set
    End Property


    Public Property PrinterTrayID() As Int32
        Get
            Return Me.mPrinterTrayID
        End Get
        Set(ByVal Value As Int32)
            Me.mPrinterTrayID = Value
        End Set
    End Property

    ''' <summary>
    ''' Decides whether CreateReport(definition) and Merge also save a merged document. When False,
    ''' records are only printed.
    ''' </summary>
    Public Property SaveOuptut() As Boolean
        Get
            Return Me.mSaveOutput
        End Get
        Set(ByVal Value As Boolean)
            Me.mSaveOutput = Value
        End Set
    End Property

    ''' <summary>
    ''' The output path where this component will place the microsoft word documents to be printed.
    ''' </summary>
    Public Property OutputPath() As String
        Get
            Return Me.mOutputPath
        End Get
        Set(ByVal Value As String)
            ' Example: C:\Out is stored as C:\Out\, so file names can be appended directly. A
            ' Nothing value throws on EndsWith.
            If Not Value.EndsWith(IO.Path.DirectorySeparatorChar) Then
                Me.mOutputPath = Value & IO.Path.DirectorySeparatorChar
            Else
                Me.mOutputPath = Value
            End If
        End Set
    End Property

    Public Property TemplatePath() As String
        Get
            Return Me.mTemplatePath
        End Get
        Set(ByVal Value As String)
            ' Normalized the same way as OutputPath, because template file names are appended to
            ' it directly.
            If Not Value.EndsWith(IO.Path.DirectorySeparatorChar) Then
                Me.mTemplatePath = Value & IO.Path.DirectorySeparatorChar
            Else
                Me.mTemplatePath = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Names the business-object property that supplies a per-record template file name when
    ''' DocumentFilename is empty.
    ''' </summary>
    Public Property DocumentFilenameProperty() As String
        Get
            Return Me.mDocumentFilenameProperty

        End Get
        Set(ByVal Value As String)
            Me.mDocumentFilenameProperty = Value
        End Set
    End Property

    '   This property is for the document file it should be physical file name

    Public Property DocumentFilename() As String
        Get
            Return Me.mDocumentFilename

        End Get
        Set(ByVal Value As String)
            Me.mDocumentFilename = Value
        End Set
    End Property

    ''' <summary>
    ''' Names the property that supplies the output file name prefix. After saving, the same
    ''' property receives the full generated name.
    ''' </summary>
    Public Property OutputFilenameProperty() As String
        Get
            Return Me.mOutputFilenameProperty
        End Get
        Set(ByVal Value As String)
            Me.mOutputFilenameProperty = Value
        End Set
    End Property

    ''' <summary>
    ''' Created on first use in the unsignaled state. An AutoResetEvent returns to unsignaled after
    ''' it releases one WaitOne.
    ''' </summary>
    Private ReadOnly Property SignalComplete() As Threading.AutoResetEvent
        Get
            If mSignalComplete Is Nothing Then
                mSignalComplete = New Threading.AutoResetEvent(False)
            End If
            Return mSignalComplete
        End Get
    End Property

    ''' <summary>
    ''' Runs the whole per-record cycle inside one Word instance. Each record gets a freshly opened
    ''' template, a one-record data file, a print merge and, when SaveOuptut is True, a second merge
    ''' that is saved under a generated name. Any exception ends the loop and is rethrown after Word
    ''' is closed and the data file deleted.
    ''' </summary>
    Public Sub CreateReport(ByVal mailMergeReportDefinition As MailMergeReportDefinition)
        Dim OutputFilename As String
        Try
            ' Validation happens before Word starts, so bad settings fail without launching Word.
            Verify()
            Verify(mailMergeReportDefinition)

            Me.App = OfficeAutomation.CreateWord(False, True)
            Me.Doc = Me.App.Documents.Add(Visible:=Me.App.Visible)

            Dim CurrentItem As BusinessObject

            ' The cast requires DataSource to be an ArrayList or a derived type whose elements are
            ' business objects.
            For Each CurrentItem In CType(mailMergeReportDefinition.DataSource, ArrayList)
                Me.App.Visible = False
                '   check document name
                '  if document name is blank then get name from datasource
                If mDocumentFilename.Length > 0 Then
                    '   if document name is specified
                    Me.Doc = Me.App.Documents.Open(mTemplatePath & mDocumentFilename)
                Else
                    '   if document name not specified then ger from datasource
                    Me.Doc = Me.App.Documents.Open(mTemplatePath + CurrentItem.GetValue(mDocumentFilenameProperty))
                End If
                ' The printer is set again on every iteration because each one opens a new
                ' template document.
                OfficeAutomation.SetPrinter(CType(Me.Doc, Word.Document), Me.mPrinterName, Me.mPrinterTrayID)
                If File.Exists(TempFilename) Then File.Delete(TempFilename)
                ' Writes the field mappings and this record's values, so the merge data holds
                ' exactly one record.
                GenerateDatasource(mailMergeReportDefinition.FieldMappings, CurrentItem)
                Me.Doc.MailMerge.OpenDataSource(Me.TempFilename)
                Me.Doc.MailMerge.SuppressBlankLines = True

                Try
                    ' A COMException from the print merge is swallowed, so the save step and the
                    ' remaining records still run.
                    Me.Doc.MailMerge.Destination = 1 'wdSendToPrinter
                    Me.Doc.MailMerge.Execute(False)
                Catch ex As COMException
                    '   It dispalys error while testing on Windows7 
                    '   continuing process 
                    ' '   for more information visit on this link -
                    ' http://support.microsoft.com/kb/890549
                End Try

                If mSaveOutput Then

                    ' The second Execute merges the same record into a new document, which becomes
                    ' ActiveDocument and is saved below.
                    Me.Doc.MailMerge.Destination = 0 ''wdSendToNewDocument
                    Me.Doc.MailMerge.Execute(False)

                    ' Example: a property value of Smith gives Smith, then 17 timestamp digits
                    ' (month, day, year, 12-hour hour, minute, second, millisecond), then .DOC.
                    ' The hh part carries no AM or PM marker.
                    OutputFilename = CurrentItem.GetValue(Me.mOutputFilenameProperty) + String.Format("{0:MMddyyyyhhmmssfff}", Date.Now) + ".DOC"
                    Me.Verify(OutputFilename)
                    ' Writes the generated name back into the record so the caller can locate the
                    ' saved file.
                    CurrentItem.SetValue(Me.mOutputFilenameProperty, OutputFilename)
                    Me.App.ActiveDocument.SaveAs(Me.mOutputPath & OutputFilename)

                    ' Closes every open document without saving, including the template and the
                    ' merged copy, so the next record starts clean.
                    Me.App.Documents.Close(False)
                Else
                    ' With no save, no new document was created, so the active document is the
                    ' template opened in this iteration.
                    Me.App.ActiveDocument.Close(False)
                End If

                ' Lets the calling form process pending messages between records.
                Application.DoEvents()
            Next
        Catch ex As Exception
            Throw ex
        Finally
            ' Word is closed and the data file removed whether the loop finishes or throws.
            If Not Me.App Is Nothing Then OfficeAutomation.CloseWord(App)
            If File.Exists(TempFilename) Then File.Delete(TempFilename)
        End Try

    End Sub

    ''' <summary>
    ''' Prints one merge whose data is the given text, written verbatim to the temporary file. The
    ''' caller must supply the header row and records as Word expects in a data source. The fixed
    ''' DocumentFilename template is always used, and no output is saved.
    ''' </summary>
    Public Sub CreateReport(ByVal DataSource As String)

        Try

            Try
                Me.Verify()

                Me.App = OfficeAutomation.CreateWord(False, True)
                Me.Doc = Me.App.Documents.Add(Visible:=Me.App.Visible)

                App.Visible = False
                Me.Doc = Me.App.Documents.Open(mTemplatePath + mDocumentFilename)

                OfficeAutomation.SetPrinter(CType(Me.Doc, Word.Document), Me.mPrinterName, Me.mPrinterTrayID)
                If File.Exists(TempFilename) Then File.Delete(TempFilename)

                File.WriteAllText(TempFilename, DataSource)
                Me.Doc.MailMerge.OpenDataSource(Me.TempFilename)
                Me.Doc.MailMerge.SuppressBlankLines = True

                Try
                    Me.Doc.MailMerge.Destination = 1 'wdSendToPrinter
                    Me.Doc.MailMerge.Execute(False)
                Catch ex As COMException
                    '   It dispalys error while testing on Windows7 
                    '   continuing process 
                    ' '   for more information visit on this link -
                    ' http://support.microsoft.com/kb/890549
                End Try

                Me.App.ActiveDocument.Close(False)

                Application.DoEvents()
            Catch ex As Exception
                Throw ex
            End Try
        Finally
            If Not Me.App Is Nothing Then OfficeAutomation.CloseWord(App)
            If File.Exists(TempFilename) Then File.Delete(TempFilename)
        End Try

    End Sub

    ''' <summary>
    ''' Prints NumberofCopies copies of the DocumentFilename template as it stands, with no merge.
    ''' It uses its own Word instance, which the Finally block quits.
    ''' </summary>
    Public Sub PrintDocument(ByVal NumberofCopies As Integer)
        Try
            Me.App = New Word.ApplicationClass
            Me.Doc = New Word.DocumentClass

            Me.Verify()

            '  if slip-out of on person then required to display Blank Page so that By default setting replace by  backgroud picture
            Me.App.Visible = False

            Me.Doc = Me.App.Documents.Open(mTemplatePath + mDocumentFilename)

            OfficeAutomation.SetPrinter(CType(Me.Doc, Word.Document), Me.mPrinterName, Me.mPrinterTrayID)
            If File.Exists(TempFilename) Then File.Delete(TempFilename)
            Me.Doc.PrintOut(Copies:=NumberofCopies)
            Me.App.Documents.Close(False)

        Catch ex As Exception
            Throw ex
        Finally
            Me.App.Quit(False)
            If File.Exists(TempFilename) Then File.Delete(TempFilename)
        End Try

    End Sub

    ''' <summary>
    ''' Works like CreateReport but delegates each record to a MailMergeDocumentGenerator, which
    ''' works from a temporary DOCX copy of the template. It blocks until that generator signals
    ''' before moving to the next record.
    ''' </summary>
    Public Sub Merge(ByVal mailMergeReportDefinition As MailMergeReportDefinition)
        Dim CurrentBO As BusinessObject
        Dim TempFilename As String
        Dim objMailMergeDocumentGenerator As MailMergeDocumentGenerator
        Dim TempBOCollection As BusinessObjectCollection
        Dim CurrentMailMergeItem As MailMergeItem
        Dim mOriginalDataSource As BusinessObjectCollection
        Dim TempMailMergeReportDefinition As MailMergeReportDefinition


        Dim OutputPath As String
        Dim OutputFilename As String


        ' Captured before the loop so the Finally block can assign it back once all records are
        ' processed or an exception escapes.
        mOriginalDataSource = mailMergeReportDefinition.DataSource
        Try
            Verify()
            Verify(mailMergeReportDefinition)

            ' For Each takes its enumerator from the collection once, at loop start. Assigning a
            ' one-item collection to the definition's DataSource inside the loop therefore does
            ' not change which records are visited.
            For Each CurrentBO In CType(mailMergeReportDefinition.DataSource, ArrayList)
                TempFilename = String.Empty
                If mDocumentFilename IsNot Nothing AndAlso mDocumentFilename.Length > 0 Then
                    TempFilename = Utilities.CreateTemporaryDOCXFile(mTemplatePath + mDocumentFilename, Nothing, Nothing)
                Else
                    TempFilename = Utilities.CreateTemporaryDOCXFile(mTemplatePath + CurrentBO.GetValue(mDocumentFilenameProperty), Nothing, Nothing)
                End If
                objMailMergeDocumentGenerator = New MailMergeDocumentGenerator()
                Try

                    'manufacturing output 
                    TempBOCollection = System.Activator.CreateInstance(mailMergeReportDefinition.DataSource.GetType)
                    TempBOCollection.Add(ObjectTranslator.Copy(CurrentBO))
                    TempMailMergeReportDefinition = mailMergeReportDefinition
                    TempMailMergeReportDefinition.DataSource = TempBOCollection
                    objMailMergeDocumentGenerator.DataSource = TempMailMergeReportDefinition
                    objMailMergeDocumentGenerator.SourcePath = TempFilename

                    objMailMergeDocumentGenerator.MailMergeItems = New MailMergeItems
                    CurrentMailMergeItem = New MailMergeItem
                    CurrentMailMergeItem.Medium.ReceiptMode = MailMergeMedium.ReceiptModeEnum.Printer
                    CurrentMailMergeItem.Medium.PrinterName = Me.mPrinterName
                    ' With the default of -1 the medium keeps its own tray setting.
                    If mPrinterTrayID >= 0 Then
                        CurrentMailMergeItem.Medium.PrinterTrayKind = Me.mPrinterTrayID
                    End If

                    If mSaveOutput Then

                        OutputPath = Me.OutputPath
                        ' The OutputPath setter already appends the platform separator. This check
                        ' only adds a backslash when the stored path lacks one.
                        If Not OutputPath.EndsWith("\") Then OutputPath &= "\"

                        ' Uses the same naming scheme as CreateReport, but with a .DOCX extension.
                        OutputFilename = CurrentBO.GetValue(Me.mOutputFilenameProperty) + String.Format("{0:MMddyyyyhhmmssfff}", Date.Now) + ".DOCX"
                        Me.Verify(OutputFilename)
                        CurrentBO.SetValue(Me.mOutputFilenameProperty, OutputFilename)
                        CurrentMailMergeItem.Medium.OutputPath = OutputPath & OutputFilename

                    End If

                    objMailMergeDocumentGenerator.MailMergeItems.Add(CurrentMailMergeItem)


                    ' Each of these handlers sets SignalComplete, so completion, an exception or
                    ' cancellation releases the wait. An exception is reported through
                    ' ExceptionOccured, and the loop then continues with the next record.
                    AddHandler objMailMergeDocumentGenerator.PrintDocumentCreated, AddressOf PrintDocumentCreated
                    AddHandler objMailMergeDocumentGenerator.ExceptionOccured, AddressOf ChildExceptionOccured
                    AddHandler objMailMergeDocumentGenerator.ChildExceptionOccured, AddressOf ChildExceptionOccured
                    AddHandler objMailMergeDocumentGenerator.RunWorkerCancelled, AddressOf RunWorkerCancelled

                    'Start the asynchronous operation.
                    Me.SignalComplete.Reset()
                    ' The event is reset just before starting, so an earlier signal cannot release
                    ' the wait early. WaitOne has no timeout, so records are processed strictly
                    ' one after another.
                    objMailMergeDocumentGenerator.RunWorkerAsync()

                    'wait for childpresscomplete to finish
                    Me.SignalComplete.WaitOne()
                Finally
                    'Dispose to trigger memory release
                    If Not objMailMergeDocumentGenerator Is Nothing Then objMailMergeDocumentGenerator.Dispose()
                End Try
            Next

        Catch ex As Exception
            Throw
        Finally
            'reset 
            mailMergeReportDefinition.DataSource = mOriginalDataSource
        End Try

    End Sub

    ''' <summary>
    ''' Runs when the generator reports a created print document and releases the waiting Merge
    ''' loop.
    ''' </summary>
    Private Sub PrintDocumentCreated(ByVal MailMergeTarget As MailMergeTarget)
        SignalComplete.Set()
    End Sub

    ''' <summary>
    ''' Handles both the generator's ExceptionOccured and ChildExceptionOccured events. Listeners
    ''' are notified before the wait is released, so they finish before Merge proceeds.
    ''' </summary>
    Private Sub ChildExceptionOccured(ByVal sender As Object, ByVal ex As Exception)
        Me.OnExceptionOccured(ex)
        Me.SignalComplete.Set()
    End Sub

    Private Sub RunWorkerCancelled()
        Me.SignalComplete.Set()
    End Sub


    ''' <summary>
    ''' Overridable so a derived class can act on an exception before the event is raised.
    ''' </summary>
    Protected Overridable Sub OnExceptionOccured(ByVal ex As Exception)
        RaiseEvent ExceptionOccured(Me, ex)
    End Sub

    ''' <summary>
    ''' Writes a two-line comma-separated file. Line one holds each mapping's MailMergeField. Line
    ''' two holds each mapped property value in double quotes with inner quotes doubled, or an empty
    ''' quoted pair when the value is Nothing. Example: mappings Name and City with values He said
    ''' "hi" and Nothing give Name,City, and "He said ""hi""","",. Both loops walk the mappings in
    ''' the same order, so columns match.
    ''' </summary>
    Private Sub GenerateDatasource(ByVal mailMergeFieldMappings As MailMergeFieldMappings, ByVal DataSource As BusinessObject)
        Dim FieldMapping As MailMergeFieldMapping
        Dim DataSP As StreamWriter = New StreamWriter(Me.TempFilename, False)
        Dim DataSourceType As Type
        Dim Prop As PropertyInfo

        Try
            DataSourceType = DataSource.GetType
            'The Field Name
            For Each FieldMapping In mailMergeFieldMappings
                DataSP.Write(FieldMapping.MailMergeField & FieldSeparator)
            Next
            DataSP.WriteLine()
            'The Field Value. Takes into account that the Value may be NULL
            For Each FieldMapping In mailMergeFieldMappings
                ' A PropertyName with no public property of that name leaves Prop as Nothing, so
                ' the next call throws. The Finally block still closes the file.
                Prop = DataSourceType.GetProperty(FieldMapping.PropertyName)
                If Not Prop.GetValue(DataSource, Nothing) Is Nothing Then
                    ' CStr formats numbers and dates using the current culture.
                    DataSP.Write("""" & Replace(CStr(Prop.GetValue(DataSource, Nothing)), """", """""") & """" & FieldSeparator)
                Else
                    DataSP.Write("""""" & FieldSeparator)
                End If
            Next
            DataSP.WriteLine()
        Catch ex As Exception
            Throw ex
        Finally
            DataSP.Flush()
            DataSP.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Checks the shared settings. The printer must be one the system recognizes. The output path
    ''' must contain no invalid path characters, which otherwise fails with a message-less
    ''' ApplicationException, and it is created when missing. The template folder must already
    ''' exist.
    ''' </summary>
    Private Sub Verify()
        Dim Settings As New System.Drawing.Printing.PrinterSettings
        Settings.PrinterName = Me.mPrinterName
        If Not Settings.IsValid Then
            Throw New ApplicationException(InvalidPrinter)
        End If

        If Not IsValidPathOrFileName(Me.mOutputPath) Then
            Throw New ApplicationException()
        End If

        If Not Directory.Exists(Me.mOutputPath) Then
            Directory.CreateDirectory(Me.mOutputPath)
        End If

        If Not Directory.Exists(Me.mTemplatePath) Then
            Throw New FileNotFoundException("MS Word template folder not found." & Chr(13) & Chr(10) & Me.mTemplatePath)
        End If
    End Sub


    ''' <summary>
    ''' Every failure here, including missing or empty field mappings, reports the same invalid data
    ''' source message.
    ''' </summary>
    Private Sub Verify(ByVal mailMergeReportDefinition As MailMergeReportDefinition)
        If mailMergeReportDefinition.DataSource Is Nothing Then Throw New ApplicationException(InvalidDatasource)
        If mailMergeReportDefinition.FieldMappings Is Nothing Then Throw New ApplicationException(InvalidDatasource)
        If mailMergeReportDefinition.FieldMappings.Count = 0 Then Throw New ApplicationException(InvalidDatasource)
    End Sub

    ''' <summary>
    ''' Rejects a blank or whitespace-only name and any name containing invalid path characters.
    ''' </summary>
    Private Sub Verify(ByVal OutputFilename As String)
        If OutputFilename.Trim.Length = 0 Then Throw New ApplicationException(InvalidOutputFilename)
        If Not IsValidPathOrFileName(OutputFilename) Then Throw New ApplicationException(InvalidOutputFilename)
    End Sub

    ''' <summary>
    ''' Checks only the characters from Path.GetInvalidPathChars, so a directory separator inside a
    ''' file name passes. A Nothing argument throws on IndexOf.
    ''' </summary>
    Private Function IsValidPathOrFileName(ByVal path As String) As Boolean
        Dim IsValid As Boolean = True
        Dim InvalidChar As Char
        For Each InvalidChar In IO.Path.GetInvalidPathChars()
            If Not path.IndexOf(InvalidChar) = -1 Then
                IsValid = False
            End If
        Next
        Return IsValid
    End Function

    Public Sub New()
    End Sub

    Public Sub New(ByVal worker As System.ComponentModel.BackgroundWorker)
        mWorker = worker
    End Sub

End Class
End Namespace
