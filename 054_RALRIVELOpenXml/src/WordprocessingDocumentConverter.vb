' Fills fields in a WordprocessingDocument and turns the result into a PDF file, a TIFF file or a
' printout, running as a BackgroundWorker. OnDoWork applies FieldList/ValueList, then, by
' ConversionMode, calls a dispatcher that starts a dedicated STA thread and blocks on the shared
' SignalComplete event until that thread's Finally sets it. The thread writes the document to a
' temporary .docx, opens it through Word automation, and either saves it as PDF or prints it. The
' TIFF path first makes a temporary PDF and then rasterises it with an external convert.exe.
' Failures go through HandleException, which requests cancellation and records the exception, and
' ConversionComplete is raised only when no cancellation is pending afterwards.
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Threading

Namespace Global.WIC.OpenXml
Public Class WordprocessingDocumentConverter
    Inherits BackgroundWorker
    ''' <summary>
    ''' The paths are appended to the directory of the executing assembly. The first is checked next
    ''' to it, and the second in a sibling Common\DocumentImaging folder.
    ''' </summary>
    Private Class Constants
        Public Const ConvertRelativePath1 As String = "\convert.exe"
        Public Const ConvertRelativePath2 As String = "\..\Common\DocumentImaging\convert.exe"

        ''' <summary>
        ''' {0} is the source PDF and {1} the TIFF output, both quoted so paths with spaces stay one
        ''' argument. The image is rendered at 200x200 pixels per inch with FAX compression.
        ''' </summary>
        Public Const ArgumentsForPDFToTiff As String = "-units PixelsPerInch -density 200x200 -fuzz 1% -transparent white -compress FAX ""{0}"" ""{1}"""
    End Class

#Region "EventDeclarations"
    ''' <summary>
    ''' Raised at most once per converter, from the Exception setter, when the first exception is
    ''' stored.
    ''' </summary>
    Public Event ExceptionOccured(ByVal sender As Object, ByVal ex As Exception)
#End Region

#Region " Properties "
    ''' <summary>
    ''' RunId and RunData are the caller's own values echoed back so a listener can tell runs apart.
    ''' DestinationPath is DestinationTarget at completion, which is the TIFF path again in TIFF
    ''' mode.
    ''' </summary>
    Public Delegate Sub ConversionCompleteEventHandler(ByVal sender As Object, ByVal RunId As Integer, ByVal RunData As Object, ByVal DestinationPath As String)
    Public Enum ConversionModeEnum
        DOCXToPrinter
        DOCXToPDF
        DOCXToTIF
        ' Names used by MailMergeDocumentGenerator for the three receipt modes.
        Email = DOCXToPDF
        ''' <summary>
        ''' Fax takes DOCXToTIF's value 2, so OnDoWork's Select Case sends it down the TIFF path.
        ''' Email (1) and Print (0) likewise match DOCXToPDF and DOCXToPrinter.
        ''' </summary>
        Fax = DOCXToTIF
        Print = DOCXToPrinter
    End Enum
#End Region

#Region "PropertyVariables"
    Public Event ConversionComplete As ConversionCompleteEventHandler
    Private mConversionMode As ConversionModeEnum
    ''' <summary>
    ''' Output file path for PDF and TIFF modes, but the printer name handed to SetPrinter in
    ''' printer mode. OnConvertToTIF repoints it temporarily.
    ''' </summary>
    Private mDestinationTarget As String
    Private mDestinationTrayKind As Integer
    Private mDocument As WordProcessingDocument
    Private mException As Exception
    Private mFieldList As List(Of String)
    Private mRunData As Object
    Private mRunId As Integer
    Private mExceptionLogId As Integer
    ''' <summary>
    ''' A caller-supplied instance is reused and left open. When this is Nothing, each conversion
    ''' creates its own Word and closes it afterwards.
    ''' </summary>
    Private mWordApplication As Microsoft.Office.Interop.Word.ApplicationClass
    Private mValueList As List(Of String)
    ''' <summary>
    ''' Shared by all three dispatchers and their threads. It is created lazily by SignalComplete.
    ''' </summary>
    Private mSignalComplete As AutoResetEvent

#End Region

#Region "Properties"
    Public Property ConversionMode As ConversionModeEnum
        Get
            Return mConversionMode
        End Get

        Set(ByVal value As ConversionModeEnum)
            mConversionMode = value
        End Set
    End Property

    Public Property DestinationTarget As String
        Get
            Return mDestinationTarget
        End Get

        Set(ByVal value As String)
            mDestinationTarget = value
        End Set
    End Property

    Public Property DestinationTrayKind As Integer
        Get
            Return mDestinationTrayKind
        End Get

        Set(ByVal value As Integer)
            mDestinationTrayKind = value
        End Set
    End Property

    Public Property Document As WordProcessingDocument
        Get
            Return mDocument
        End Get

        Set(ByVal value As WordProcessingDocument)
            mDocument = value
        End Set
    End Property

    Public Property Exception As Exception
        Get
            Return mException
        End Get

        Set(ByVal value As Exception)
            ' Only the first exception is kept and announced. Later ones are dropped, so
            ' ExceptionOccured fires once.
            If (mException Is Nothing) Then
                mException = value
                RaiseEvent ExceptionOccured(Me, mException)
            End If
        End Set
    End Property

    Public Property ExceptionLogId As Integer
        Get
            Return mExceptionLogId
        End Get
        Set(ByVal value As Integer)
            mExceptionLogId = value
        End Set
    End Property

    Public Property FieldList As List(Of String)
        Get
            Return mFieldList
        End Get

        Set(ByVal value As List(Of String))
            mFieldList = value
        End Set
    End Property

    Private ReadOnly Property SignalComplete As AutoResetEvent
        Get
            If mSignalComplete Is Nothing Then
                ' Created unsignalled on first use; the dispatchers still Reset it before each
                ' start.
                mSignalComplete = New AutoResetEvent(False)
            End If
            Return mSignalComplete
        End Get
    End Property

    Public Property RunData As Object
        Get
            Return mRunData
        End Get

        Set(ByVal value As Object)
            mRunData = value
        End Set
    End Property

    Public Property RunId As Integer
        Get
            Return mRunId
        End Get

        Set(ByVal value As Integer)
            mRunId = value
        End Set
    End Property

    Public Property WordApplication As Microsoft.Office.Interop.Word.ApplicationClass
        Get
            Return mWordApplication
        End Get

        Set(ByVal value As Microsoft.Office.Interop.Word.ApplicationClass)
            mWordApplication = value
        End Set
    End Property

    Public Property ValueList As List(Of String)
        Get
            Return mValueList
        End Get

        Set(ByVal value As List(Of String))
            mValueList = value
        End Set
    End Property
#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Saves the current Document as a PDF at DestinationTarget, using Word on a temporary .docx
    ''' copy.
    ''' </summary>
    Private Sub OnConvertToPDF()
        Dim CloseWordOnExit As Boolean = False
        Dim Document As Microsoft.Office.Interop.Word.Document = Nothing
        Dim Filepath As String = Nothing

        Try
            ' These checks let a cancel stop the work between steps, while the Finally still
            ' closes the document and Word and deletes the temp file.
            If CancellationPending Then Exit Sub
            Filepath = Common.Utilities.GetTemporaryFileName(".docx")
            If CancellationPending Then Exit Sub
            ' Word opens from disk, so the in-memory package is written to a temporary .docx
            ' first.
            File.WriteAllBytes(Filepath, Me.Document.ToArray)
            If CancellationPending Then Exit Sub

            ' Remembers whether Word was created here, so only that instance is closed in the
            ' Finally.
            If Me.WordApplication Is Nothing Then
                Me.WordApplication = Common.OfficeAutomation.CreateWord(True, False)
                CloseWordOnExit = True
            End If

            ' Positional arguments: ReadOnly True, AddToRecentFiles False and Revert True, with
            ' document visibility following the application's.
            Document = Me.WordApplication.Documents.Open(Filepath, False, True, False, , , True, , , , , Me.WordApplication.Visible)
            If CancellationPending Then Exit Sub

            ' The final False keeps the PDF off Word's recent-files list.
            Document.SaveAs(Me.DestinationTarget, Microsoft.Office.Interop.Word.WdSaveFormat.wdFormatPDF, , , False)
            If CancellationPending Then Exit Sub

        Catch ex As Exception
            HandleException(ex)
        Finally

            ' Each cleanup step has its own Try, so a failure closing the document cannot stop
            ' Word closing or the temp file being deleted.
            If Not Document Is Nothing Then
                Try
                    Document.Close(False)
                Catch ex As Exception

                End Try
            End If

            If CloseWordOnExit Then
                Try
                    Common.OfficeAutomation.CloseWord(Me.WordApplication)
                    Me.WordApplication = Nothing
                Catch ex As Exception

                End Try
            End If

            Try
                If Not String.IsNullOrEmpty(Filepath) AndAlso System.IO.File.Exists(Filepath) Then
                    System.IO.File.Delete(Filepath)
                End If
            Catch ex As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Sets the signal in a Finally, so the waiting dispatcher is released however the conversion
    ''' ends.
    ''' </summary>
    Private Sub ThreadConvertToPdf()
        Try
            OnConvertToPDF()
        Finally
            SignalComplete.Set()
        End Try
    End Sub

    ''' <summary>
    ''' Produces a TIFF at DestinationTarget by saving a temporary PDF and running convert.exe on
    ''' it.
    ''' </summary>
    Private Sub OnConvertToTIF()
        Dim myProcess As Process = Nothing
        Dim myProcessStartInfo As ProcessStartInfo = Nothing
        Dim PDFFilePath As String = Nothing
        Dim tifFilePath As String = Nothing
        Dim pgm As String

        Try
            If CancellationPending Then Exit Sub
            ' Example: DestinationTarget "out.tif" is saved here and replaced by a temp .pdf, so
            ' OnConvertToPDF writes there. The Finally restores "out.tif".
            tifFilePath = Me.DestinationTarget
            PDFFilePath = Common.Utilities.GetTemporaryFileName(".pdf")
            Me.DestinationTarget = PDFFilePath
            OnConvertToPDF()
            Try
                Dim currentPath As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)

                myProcessStartInfo = New ProcessStartInfo()
                With (myProcessStartInfo)
                    ' Shell execution must be off for standard error to be redirected.
                    .UseShellExecute = False
                    .RedirectStandardError = True
                    If File.Exists(currentPath & Constants.ConvertRelativePath1) Then
                        .FileName = currentPath & Constants.ConvertRelativePath1
                    ElseIf File.Exists(currentPath & Constants.ConvertRelativePath2) Then
                        .FileName = currentPath & Constants.ConvertRelativePath2
                    Else
                        ' The message names only the second location, though both were checked.
                        Throw New FileNotFoundException(currentPath & Constants.ConvertRelativePath2 & " does not appear to be installed.")
                    End If
                    .Arguments = String.Format(Constants.ArgumentsForPDFToTiff, PDFFilePath, tifFilePath)
                    .WindowStyle = ProcessWindowStyle.Hidden
                    .CreateNoWindow = True
                    ' Runs the tool from its own folder.
                    .WorkingDirectory = Path.GetDirectoryName(.FileName)
                End With
                pgm = Nothing
                myProcess = New Process
                myProcess.StartInfo = myProcessStartInfo
                myProcess.Start()
                ' Standard error is read to the end before WaitForExit, so the child cannot block
                ' on a full pipe while this thread waits.
                pgm = myProcess.StandardError.ReadToEnd()

                myProcess.WaitForExit()
                ' Any text on standard error counts as failure, whatever the exit code.
                If Not String.IsNullOrEmpty(pgm) Then
                    Throw New Exception(pgm)
                End If
            Finally
                If myProcess IsNot Nothing Then myProcess.Close()
            End Try
        Catch ex As Exception
            HandleException(ex)
        Finally
            Try
                ' Restored so ConversionComplete and CleanUp see the TIFF path rather than the
                ' deleted temp PDF.
                Me.DestinationTarget = tifFilePath
                If Not String.IsNullOrEmpty(PDFFilePath) AndAlso System.IO.File.Exists(PDFFilePath) Then
                    System.IO.File.Delete(PDFFilePath)
                End If
            Catch ex As Exception
            End Try
        End Try
    End Sub

    Private Sub ThreadConvertToTif()
        Try
            OnConvertToTIF()
        Finally
            SignalComplete.Set()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the PDF conversion off the worker thread and blocks until it signals.
    ''' </summary>
    Private Sub ConvertToPdf()
        Try
            Me.SignalComplete.Reset()
            Dim t As New System.Threading.Thread(AddressOf ThreadConvertToPdf)
            ' Word automation objects need a single-threaded apartment, and BackgroundWorker runs
            ' on a multithreaded thread-pool thread.
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = False
            t.Start()
            ' Reset above ensures a signal left by an earlier run cannot release this wait early.
            Me.SignalComplete.WaitOne()
            ' By now the thread has reached its Finally, so Abort only ends what is left of it. A
            ' ThreadAbortException reaching this method is swallowed, while other exceptions
            ' propagate to OnDoWork.
            t.Abort()
        Catch ex As ThreadAbortException
            Dim exx As ThreadAbortException = ex
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as ConvertToPdf, for the TIFF conversion.
    ''' </summary>
    Private Sub ConvertToTif()
        Try
            Me.SignalComplete.Reset()
            Dim t As New System.Threading.Thread(AddressOf ThreadConvertToTif)
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = False
            t.Start()
            Me.SignalComplete.WaitOne()
            t.Abort()
        Catch ex As ThreadAbortException
            Dim exx As ThreadAbortException = ex
        End Try
    End Sub

    ''' <summary>
    ''' Prints the Document through Word to the printer named by DestinationTarget, using the same
    ''' temp-file, Word-ownership and cleanup rules as OnConvertToPDF.
    ''' </summary>
    Private Sub OnSendToPrinter()
        Dim CloseWordOnExit As Boolean = False
        Dim Document As Microsoft.Office.Interop.Word.Document = Nothing
        Dim Dialog As Microsoft.Office.Interop.Word.Dialog = Nothing
        Dim FilePath As String = Nothing
        Dim oFileType As String = Nothing

        Try
            If CancellationPending Then Exit Sub
            FilePath = Common.Utilities.GetTemporaryFileName(".docx")
            If CancellationPending Then Exit Sub
            File.WriteAllBytes(FilePath, Me.Document.ToArray)
            If CancellationPending Then Exit Sub

            If Me.WordApplication Is Nothing Then
                Me.WordApplication = Common.OfficeAutomation.CreateWord(True, False)
                CloseWordOnExit = True
            End If

            Document = Me.WordApplication.Documents.Open(FilePath, False, True, False, , , True, , , , , Me.WordApplication.Visible)
            If CancellationPending Then Exit Sub
            With (Document)
                ' Selects the whole content range before printing.
                .Range(.Content.Start, .Content.End).Select()
            End With
            If CancellationPending Then Exit Sub
            ' In this mode DestinationTarget is a printer name, and DestinationTrayKind picks the
            ' paper tray.
            Common.OfficeAutomation.SetPrinter(Document, Me.DestinationTarget, Me.DestinationTrayKind)
            If CancellationPending Then Exit Sub
            Document.PrintOut()
            If CancellationPending Then Exit Sub
        Catch ex As Exception
            HandleException(ex)
        Finally

            If Not Document Is Nothing Then
                Try
                    Document.Close(False)
                Catch ex As Exception

                End Try
            End If

            If CloseWordOnExit Then
                Try
                    Common.OfficeAutomation.CloseWord(Me.WordApplication)
                    Me.WordApplication = Nothing
                Catch ex As Exception

                End Try
            End If

            Try
                If Not String.IsNullOrEmpty(FilePath) AndAlso System.IO.File.Exists(FilePath) Then
                    System.IO.File.Delete(FilePath)
                End If
            Catch ex As Exception
            End Try
        End Try
    End Sub

    Private Sub ThreadSendToPrinter()
        Try
            OnSendToPrinter()
        Finally
            SignalComplete.Set()
        End Try
    End Sub

    ''' <summary>
    ''' Public, so it can also be called outside the worker. It blocks the caller until printing has
    ''' finished or failed.
    ''' </summary>
    Public Sub SendToPrinter()
        Try
            Me.SignalComplete.Reset()
            Dim t As New System.Threading.Thread(AddressOf ThreadSendToPrinter)
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = False
            t.Start()
            Me.SignalComplete.WaitOne()
            t.Abort()
        Catch ex As ThreadAbortException
            Dim exx As ThreadAbortException = ex
        End Try
    End Sub
#End Region

#Region " Protected Methods "
    ''' <summary>
    ''' Runs on the worker thread; the merge, the conversion and ConversionComplete all happen
    ''' there.
    ''' </summary>
    Protected Overrides Sub OnDoWork(ByVal e As DoWorkEventArgs)
        Try
            ' Field values are applied before any mode runs, with CompareMethod.Text passed as the
            ' comparison.
            Me.Document.ReplaceText(Me.FieldList, Me.ValueList, CompareMethod.Text)
            ' A mode matching no case performs no conversion, but the rest of the method still
            ' runs.
            Select Case Me.ConversionMode
                Case WordprocessingDocumentConverter.ConversionModeEnum.DOCXToPDF
                    ConvertToPdf()
                Case WordprocessingDocumentConverter.ConversionModeEnum.DOCXToTIF
                    ConvertToTif()
                Case WordprocessingDocumentConverter.ConversionModeEnum.DOCXToPrinter
                    SendToPrinter()
            End Select

            ' DoWork subscribers are invoked only after the conversion has finished.
            MyBase.OnDoWork(e)

            ' ConversionComplete is raised on the worker thread, not the thread that started the
            ' worker.
            If (Not Me.CancellationPending AndAlso Not e.Cancel) Then
                RaiseEvent ConversionComplete(Me, Me.RunId, Me.RunData, Me.DestinationTarget)
            End If
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Exceptions from RunWorkerCompleted handlers are routed through HandleException instead of
    ''' escaping.
    ''' </summary>
    Protected Overrides Sub OnRunWorkerCompleted(ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            MyBase.OnRunWorkerCompleted(e)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub
#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Overridable hook for all failures. CancelAsync sets CancellationPending, which stops the
    ''' remaining steps and makes later calls here no-ops, so only the first failure is recorded.
    ''' </summary>
    Public Overridable Sub HandleException(ByVal ex As Exception)
        If Not Me.CancellationPending Then
            Me.CancelAsync()
            Me.Exception = ex
        End If
    End Sub

    ''' <summary>
    ''' Deletes the output file and disposes the Document, so call it only after the output has been
    ''' consumed. In printer mode the File.Exists check is made against a printer name.
    ''' </summary>
    Public Sub CleanUp()
        If Not String.IsNullOrEmpty(Me.DestinationTarget) AndAlso System.IO.File.Exists(Me.DestinationTarget) Then
            System.IO.File.Delete(Me.DestinationTarget)
        End If
        If Not Me.Document Is Nothing Then
            Me.Document.Dispose()
            Me.Document = Nothing
        End If
    End Sub
#End Region
End Class
End Namespace
