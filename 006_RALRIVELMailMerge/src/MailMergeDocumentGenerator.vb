' Turns rows of merge data into one Word document per recipient, then emails, faxes or prints each
' one. The DataSource setter stores a private DataTable built from a DataSet, DataTable or report
' definitions. OnBeforeRetrieveData resets cached lists and opens the template. OnProcessData
' filters rows for each MailMergeItem, builds one WordprocessingDocumentConverter per row with its
' field/value pairs, and then runs them in a sliding window that shares one Word application.
' Completion handlers attach output files and raise events, failures collect in FailedProcesses,
' and ShowSummary counts the outcomes, raises ProcessingComplete and calls Cleanup, which disposes
' the workers and the data source.
Imports System.ComponentModel

Imports RALRIVEL.Common.Utilities
Imports RALRIVEL.OpenXml

Namespace Global.WIC.MailMerge
<System.CLSCompliant(False)>
Public Class MailMergeDocumentGenerator
    Inherits WordprocessingDocumentGenerator


    ''' <summary>
    ''' Raised from OnEmailConversionComplete with the host and port split out of the medium's
    ''' EmailURL, and the message XML built from the item.
    ''' </summary>
    Public Event EmailDocumentCreated(ByVal ServerIP As String, ByVal ServerPort As String, ByVal sMailMessageXml As String)
    Public Event FaxDocumentCreated(ByVal ServerIP As String, ByVal sFaxMessageXml As String)
    Public Event PrintDocumentCreated(ByVal Recipient As MailMergeTarget)

    Public Event DocumentSubmitted(ByVal MailMergeItem As MailMergeItem)

    Public Event AddedMailingRecipient(ByVal Recipient As MailMergeTarget)

    ''' <summary>
    ''' Raised by ShowSummary. A converter whose Exception is set counts as an exception, and any
    ''' other converter counts under its conversion mode.
    ''' </summary>
    Public Event ProcessingComplete(ByVal EmailCount As Integer, ByVal FaxCount As Integer, ByVal PrintCount As Integer, ByVal ExceptionCount As Integer, ByVal FailedProcesses As List(Of Object))

    Public Event ChildExceptionOccured(ByVal sender As Object, ByVal ex As Exception)

    Private mAddressMapping As Dictionary(Of MailMergeTarget.AddressFields, String)
    ''' <summary>
    ''' Maps recipient address fields to column names in the merge table. It is created on first
    ''' read, so callers can add to it directly; when it is left empty, no recipient address is
    ''' filled from the rows.
    ''' </summary>
    ReadOnly Property AddressMapping As Dictionary(Of MailMergeTarget.AddressFields, String)
        Get
            If mAddressMapping Is Nothing Then
                mAddressMapping = New Dictionary(Of MailMergeTarget.AddressFields, String)
            End If
            Return mAddressMapping
        End Get
    End Property

    Private mDataSource As DataTable
    ''' <summary>
    ''' Accepts a DataSet (its first table is copied), a DataTable (copied), one
    ''' MailMergeReportDefinition or a list of them (converted); Nothing clears the source and any
    ''' other type throws DataException. Because the value is copied, later edits to the caller's
    ''' table don't reach the merge, and Cleanup can dispose the copy.
    ''' </summary>
    Property DataSource As Object
        Get
            Return mDataSource
        End Get
        Set(ByVal value As Object)
            ' Cleared before the type checks, so a rejected value or a DataSet with no tables
            ' leaves no earlier table behind.
            Me.mDataSource = Nothing
            If TypeOf value Is DataSet Then
                Dim ds As DataSet = DirectCast(value, DataSet)
                If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
                    Me.mDataSource = ds.Tables(0).Copy
                End If

            ElseIf TypeOf value Is DataTable Then
                Dim dt As DataTable = DirectCast(value, DataTable)
                If Not dt Is Nothing Then
                    Me.mDataSource = dt.Copy
                End If

            ElseIf TypeOf value Is MailMergeReportDefinition Then
                Dim defs As New List(Of MailMergeReportDefinition)
                defs.Add(DirectCast(value, MailMergeReportDefinition))
                Me.mDataSource = ConvertToDataTable(defs)

            ElseIf TypeOf value Is List(Of MailMergeReportDefinition) Then
                Dim defs As List(Of MailMergeReportDefinition) = DirectCast(value, List(Of MailMergeReportDefinition))
                Me.mDataSource = ConvertToDataTable(defs)
            ElseIf Not value Is Nothing Then
                Throw New DataException("Unable to bind data source to type " & value.GetType.Name & ".")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Works in two passes. The first builds the union of every definition's merge field names as
    ''' string columns that default to "". The second adds one row per definition. Example:
    ''' definition A maps Name and City, and B maps Name and Zip; the columns are Name, City and
    ''' Zip, and B's row keeps City as "".
    ''' </summary>
    Private Function ConvertToDataTable(ByVal Definitions As List(Of MailMergeReportDefinition)) As DataTable
        Dim dt As New DataTable
        For Each d As MailMergeReportDefinition In Definitions
            For Each m As MailMergeFieldMapping In d.FieldMappings
                If Not dt.Columns.Contains(m.MailMergeField) Then
                    Dim dc As New DataColumn
                    dc.ColumnName = m.MailMergeField
                    dc.DataType = GetType(String)
                    dc.DefaultValue = ""
                    dt.Columns.Add(dc)
                End If
            Next
        Next
        Dim iDefinition As Integer = 0
        Dim iRecipientRow As Integer = 0
        For Each d As MailMergeReportDefinition In Definitions
            Dim r As DataRow = dt.NewRow
            For Each m As MailMergeFieldMapping In d.FieldMappings
                ' The definition at position n reads element n of its own DataSource, so the
                ' second definition supplies its second data object. Prefixing "" turns Nothing
                ' into an empty string before Trim.
                r.Item(m.MailMergeField) = CStr("" & d.DataSource(iDefinition).GetValue(m.PropertyName)).Trim
            Next
            iDefinition += 1
            dt.Rows.Add(r)
        Next
        Return dt
    End Function


#Region " File Output Properties "
    ''' <summary>
    ''' Holds the ExceptionLogId of the first cancelled converter so later cancelled converters
    ''' reuse it; reset to 0 at the start of each OnProcessData run.
    ''' </summary>
    Private Property CancellationLogId As Integer

#End Region

#Region " Trace Properties "
    Property MailMergeItems As MailMergeItems

    Private mFieldList As String
    ''' <summary>
    ''' Template Fields joined with commas, cached until OnBeforeRetrieveData resets it.
    ''' </summary>
    ReadOnly Property FieldList As String
        Get
            If mFieldList Is Nothing Then
                Dim sb As New System.Text.StringBuilder
                Try
                    For Each field As String In Fields
                        If sb.Length > 0 Then sb.Append(",")
                        sb.Append(field)
                    Next
                    mFieldList = sb.ToString
                Finally
                    sb = Nothing
                End Try
            End If
            Return mFieldList
        End Get
    End Property

    Private mWorkerProcesses As List(Of WordprocessingDocumentConverter)
    ''' <summary>
    ''' One converter per qualifying row, in build order. Each converter's RunId equals its index
    ''' here, which the scheduling loop relies on when it calls Item(i).
    ''' </summary>
    Private Property WorkerProcesses As List(Of WordprocessingDocumentConverter)
        Get
            Return mWorkerProcesses
        End Get
        Set(ByVal value As List(Of WordprocessingDocumentConverter))
            mWorkerProcesses = value
        End Set
    End Property



    Private mFailedProcesses As List(Of Object)
    ''' <summary>
    ''' Converters that reported an exception, each added at most once by OnChildExceptionOccured;
    ''' handed to ProcessingComplete.
    ''' </summary>
    Private ReadOnly Property FailedProcesses As List(Of Object)
        Get
            If mFailedProcesses Is Nothing Then
                mFailedProcesses = New List(Of Object)
            End If
            Return mFailedProcesses
        End Get
    End Property

    Private mImageHashList As String
    ''' <summary>
    ''' Each entry of ImageHashes is written as "0x" plus uppercase hex, and the entries are joined
    ''' with commas; cached until reset.
    ''' </summary>
    ReadOnly Property ImageHashList As String
        Get
            If mImageHashList Is Nothing Then
                Dim sb As New System.Text.StringBuilder
                Try
                    For Each h As Byte() In ImageHashes
                        If sb.Length > 0 Then sb.Append(",")
                        sb.Append("0x")
                        sb.Append(ToBase16String(h))
                    Next
                    mImageHashList = sb.ToString
                Finally
                    sb = Nothing
                End Try
            End If
            Return mImageHashList
        End Get
    End Property

#End Region

    Public Sub New()
        MyBase.new()
    End Sub


    ''' <summary>
    ''' Writes two hex digits per byte, high nibble first. Example: byte 60 gives 60 \ 16 = 3, so
    ''' "3", and 60 And 15 = 12, so "C", which makes "3C". Nothing or an empty array returns
    ''' Nothing.
    ''' </summary>
    Private Function ToBase16String(ByVal inArray As Byte()) As String
        ' Static, so the digit table is built once and shared by every call; its index runs 0 to
        ' 15.
        Static sTextTranslation As String() = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"}

        Dim sb As System.Text.StringBuilder = Nothing
        Dim s As Byte
        Try
            If inArray IsNot Nothing AndAlso inArray.Length > 0 Then
                sb = New System.Text.StringBuilder
                For Each s In inArray
                    sb.Append(sTextTranslation(s \ &H10 And &HF))
                    sb.Append(sTextTranslation(s And &HF))
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
        If sb Is Nothing Then Return Nothing
        Return sb.ToString
    End Function

#Region " Before Process Data "
    ''' <summary>
    ''' Clears the cached field and hash lists so they are rebuilt from the template opened here.
    ''' Failures go to HandleException instead of propagating.
    ''' </summary>
    Protected Overrides Sub OnBeforeRetrieveData(ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            mFieldList = Nothing
            mImageHashList = Nothing
            OpenTemplate()
            MyBase.OnBeforeRetrieveData(e)
        Catch ex As Exception
            Me.HandleException(ex)
        End Try
    End Sub
#End Region

#Region " Process Data "
    ''' <summary>
    ''' Left empty so the base step runs only from inside OnProcessData, after every converter has
    ''' been queued.
    ''' </summary>
    Protected Overrides Sub OnBeforeProcessData(ByVal e As System.ComponentModel.DoWorkEventArgs)
        'Allow for this to be thread safe.
        'Don't use common sync object here.
    End Sub

    ''' <summary>
    ''' Runs in two phases. First it builds a converter for every matching row of every
    ''' MailMergeItem. Then it starts them in a window of maxWorkers and polls until all finish or
    ''' cancellation is requested. Word is closed in Finally on every path.
    ''' </summary>
    Protected Overrides Sub OnProcessData(ByVal e As DoWorkEventArgs)
        Dim wordApp As Microsoft.Office.Interop.Word.ApplicationClass = Nothing
        Dim mailMergeTable As DataTable = Nothing
        Dim totalRecipientCount As Integer = 0
        Dim printDocument As Boolean = False
        Try
            ' Clears the state from a previous run so cancellation logging and the failure list
            ' start fresh.
            CancellationLogId = 0
            Me.FailedProcesses.Clear()

            'There may be several "Mail Merge Definitions" that 
            'will be sent to multiple "Recips".  If so, then 
            'each "Recip" will be mapped into a separate document.
            If WorkerProcesses Is Nothing Then
                WorkerProcesses = New List(Of WordprocessingDocumentConverter)
            Else
                WorkerProcesses.Clear()
            End If

            For Each item As MailMergeItem In Me.MailMergeItems
                If Me.CancellationPending Then Exit For
                ' The previous item's filtered table is disposed before it is replaced; the last
                ' one is disposed in Finally.
                If Not mailMergeTable Is Nothing Then
                    mailMergeTable.Dispose()
                    mailMergeTable = Nothing
                End If
                Using dv As New DataView(DirectCast(DataSource, DataTable))
                    ' A filter is applied only when both the field name and the value are
                    ' non-empty and the value is not "0"; otherwise every row is used. Single
                    ' quotes are doubled, so O'Neil becomes 'O''Neil' in the filter expression.
                    If Not String.IsNullOrEmpty(item.PrimaryFieldName) AndAlso Not String.IsNullOrEmpty(item.PrimaryFieldValue) AndAlso item.PrimaryFieldValue <> "0" Then
                        dv.RowFilter = item.PrimaryFieldName & " = '" & Replace(item.PrimaryFieldValue, "'", "''") & "'"
                        mailMergeTable = dv.ToTable
                    Else
                        mailMergeTable = dv.ToTable
                    End If
                End Using

                If Not mailMergeTable Is Nothing Then
                    For Each row As DataRow In mailMergeTable.Rows
                        If Me.CancellationPending Then Exit For
                        Try
                            'Each qualifing row will be given it's own WordProcessor.
                            Dim _wordprocessor As New WordprocessingDocumentConverter
                            _wordprocessor.FieldList = New List(Of String)
                            _wordprocessor.ValueList = New List(Of String)

                            _wordprocessor.WorkerReportsProgress = True
                            _wordprocessor.WorkerSupportsCancellation = True

                            ' A new MailMergeItem is built from the item for each row, so each
                            ' converter carries its own RunData and recipient.
                            Dim mailMergeItem As New MailMergeItem(item)
                            ' Each address field is read from its mapped column, or set to "" when
                            ' unmapped. Prefixing "" turns a DBNull cell into an empty string. A
                            ' mapped column that is missing from the table throws and skips the
                            ' row's converter.
                            If Me.AddressMapping.Count > 0 Then
                                mailMergeItem.Recipient.DisplayName = If(Me.AddressMapping.ContainsKey(MailMergeTarget.AddressFields.DisplayName), "" & row.Item(Me.AddressMapping.Item(MailMergeTarget.AddressFields.DisplayName)), "")
                                mailMergeItem.Recipient.AddressLine1 = If(Me.AddressMapping.ContainsKey(MailMergeTarget.AddressFields.AddressLine1), "" & row.Item(Me.AddressMapping.Item(MailMergeTarget.AddressFields.AddressLine1)), "")
                                mailMergeItem.Recipient.AddressLine2 = If(Me.AddressMapping.ContainsKey(MailMergeTarget.AddressFields.AddressLine2), "" & row.Item(Me.AddressMapping.Item(MailMergeTarget.AddressFields.AddressLine2)), "")
                                mailMergeItem.Recipient.City = If(Me.AddressMapping.ContainsKey(MailMergeTarget.AddressFields.City), "" & row.Item(Me.AddressMapping.Item(MailMergeTarget.AddressFields.City)), "")
                                mailMergeItem.Recipient.ST = If(Me.AddressMapping.ContainsKey(MailMergeTarget.AddressFields.ST), "" & row.Item(Me.AddressMapping.Item(MailMergeTarget.AddressFields.ST)), "")
                                mailMergeItem.Recipient.ZipCode = If(Me.AddressMapping.ContainsKey(MailMergeTarget.AddressFields.ZipCode), "" & row.Item(Me.AddressMapping.Item(MailMergeTarget.AddressFields.ZipCode)), "")
                            End If
                            _wordprocessor.RunData = mailMergeItem

                            ' The medium decides the mode, the destination and the completion
                            ' handler: a temporary .pdf for email, a temporary .tif for fax, and
                            ' the printer name for any other mode.
                            Select Case item.Medium.ReceiptMode
                                Case MailMergeMedium.ReceiptModeEnum.Email
                                    _wordprocessor.ConversionMode = WordprocessingDocumentConverter.ConversionModeEnum.Email
                                    _wordprocessor.DestinationTarget = Common.Utilities.GetTemporaryFileName(".pdf")
                                    AddHandler _wordprocessor.ConversionComplete, AddressOf OnEmailConversionComplete
                                    AddHandler _wordprocessor.ExceptionOccured, AddressOf OnChildExceptionOccured
                                Case MailMergeMedium.ReceiptModeEnum.Fax
                                    _wordprocessor.ConversionMode = WordprocessingDocumentConverter.ConversionModeEnum.Fax
                                    _wordprocessor.DestinationTarget = Common.Utilities.GetTemporaryFileName(".tif")
                                    AddHandler _wordprocessor.ConversionComplete, AddressOf OnFaxConversionComplete
                                    AddHandler _wordprocessor.ExceptionOccured, AddressOf OnChildExceptionOccured
                                Case Else
                                    ' A printer name without a backslash (not in \\server\printer
                                    ' form) sets printDocument, which later limits the run to one
                                    ' converter at a time.
                                    If Not item.Medium.PrinterName.Contains("\") Then
                                        printDocument = True
                                    End If
                                    _wordprocessor.ConversionMode = WordprocessingDocumentConverter.ConversionModeEnum.Print
                                    _wordprocessor.DestinationTarget = item.Medium.PrinterName
                                    _wordprocessor.DestinationTrayKind = item.Medium.PrinterTrayKind
                                    AddHandler _wordprocessor.ConversionComplete, AddressOf OnPrintConversionComplete
                                    AddHandler _wordprocessor.ExceptionOccured, AddressOf OnChildExceptionOccured
                                    'Fire event to notify portions of the application that are not listening to an individual save complete event.
                                    RaiseEvent AddedMailingRecipient(mailMergeItem.Recipient)
                            End Select

                            'Scan column list and begin assembling Data list
                            For Each Column As DataColumn In row.Table.Columns
                                ' Columns are matched to template fields without regard to case.
                                ' Each match adds the same value under three spellings: <<Name>>,
                                ' the XML-escaped &lt;&lt;Name&gt;&gt;, and «Name». Exit For stops
                                ' at the first field matching this column; the cancellation check
                                ' only leaves the inner loop.
                                For Each fld In Fields
                                    If Me.CancellationPending Then Exit For
                                    If Column.ColumnName.ToUpper = fld.ToUpper Then
                                        _wordprocessor.FieldList.Add("<<" & fld & ">>")
                                        _wordprocessor.ValueList.Add("" & row.Item(Column.ColumnName))
                                        _wordprocessor.FieldList.Add("&lt;&lt;" & fld & "&gt;&gt;")
                                        _wordprocessor.ValueList.Add("" & row.Item(Column.ColumnName))
                                        _wordprocessor.FieldList.Add("«" & fld & "»")
                                        _wordprocessor.ValueList.Add("" & row.Item(Column.ColumnName))
                                        Exit For
                                    End If
                                Next
                            Next
                            WorkerProcesses.Add(_wordprocessor)
                        Finally
                        End Try
                    Next
                End If
            Next

            'Each process will be run on a separte thread. Processes will drop off
            'the stack as then complete.
            MyBase.OnBeforeProcessData(e)
            ' The base step may request cancellation; leaving here means no converter has been
            ' started and no Word instance created.
            If e.Cancel Then Exit Sub


            ' Window size: 5 converters at once, or 1 when any print target is a local printer
            ' name.
            Dim maxWorkers As Integer = If(printDocument, 1, 5)

            Dim ActiveWorkers As New List(Of Integer)
            Dim CompletedWorkers As New List(Of Integer)
            Dim DequeuedWorkers As New List(Of Integer)
            Dim iBegin As Integer = 0
            ' Every converter gets a RunId and the shared Word application, but only RunIds below
            ' maxWorkers receive a cloned template and start now. Example: 12 converters with a
            ' window of 5 start RunIds 0 to 4. Word is created lazily, so an empty list never
            ' starts it.
            For Each worker As WordprocessingDocumentConverter In WorkerProcesses
                If wordApp Is Nothing Then wordApp = WIC.Common.OfficeAutomation.CreateWord(False, False)
                worker.RunId = iBegin
                worker.WordApplication = wordApp
                If worker.RunId < maxWorkers Then
                    ActiveWorkers.Add(worker.RunId)
                    worker.Document = CloneTemplate()
                    worker.RunWorkerAsync()
                End If
                iBegin += 1
            Next

            ' Polls every 25 ms. When active converter i is no longer busy, it is marked complete
            ' and converter i + maxWorkers is started. Example with 5: RunId 2 finishing starts 7,
            ' and 7 finishing starts 12 if it exists. New starts are collected in DequeuedWorkers
            ' and merged after the loop, because ActiveWorkers cannot change while it is being
            ' enumerated.
            Do While ActiveWorkers.Count > 0
                DequeuedWorkers.Clear()
                For Each i As Integer In ActiveWorkers
                    ' On cancellation, busy converters get an OperationCanceledException and
                    ' CancelAsync, and every converter not yet completed is also marked.
                    ' ShowSummary then counts them as exceptions. It is called without e, so the
                    ' base OnAfterProcessData is not run on this path.
                    If Me.CancellationPending Then
                        For Each worker As WordprocessingDocumentConverter In WorkerProcesses
                            If worker.IsBusy Then
                                worker.Exception = New OperationCanceledException("Cancelled by " & System.Threading.Thread.CurrentPrincipal.Identity.Name & ".")
                                worker.CancelAsync()
                            End If
                        Next
                        For Each worker As WordprocessingDocumentConverter In WorkerProcesses
                            If Not CompletedWorkers.Contains(worker.RunId) Then
                                worker.Exception = New OperationCanceledException("Cancelled by " & System.Threading.Thread.CurrentPrincipal.Identity.Name & ".")
                            End If
                        Next
                        Me.ShowSummary()

                        'Clean up should now be handled via the thread local events.
                        'Exiting the process is enough to clean up.
                        Exit Sub
                    ElseIf Not WorkerProcesses.Item(i).IsBusy Then
                        '***The process must be completed at this juncture before
                        '***more running tasks are introduced into the stack.
                        CompletedWorkers.Add(i)
                        Dim iDequeue As Integer = i + maxWorkers
                        If iDequeue < WorkerProcesses.Count Then
                            DequeuedWorkers.Add(iDequeue)
                            WorkerProcesses.Item(iDequeue).Document = CloneTemplate()
                            WorkerProcesses.Item(iDequeue).RunWorkerAsync()
                        End If
                    End If
                Next

                ' Completed RunIds leave the active list only after enumeration, for the same
                ' reason as DequeuedWorkers.
                For Each i As Integer In CompletedWorkers
                    If ActiveWorkers.Contains(i) Then
                        ActiveWorkers.Remove(i)
                    End If
                Next

                For Each i As Integer In DequeuedWorkers
                    ActiveWorkers.Add(i)
                Next
                ' Floored percentage of completed converters. Example: 3 of 8 gives
                ' Math.Floor(37.5) = 37. WorkerProcesses.Count is at least 1 here, because the
                ' loop runs only while converters are active.
                Me.ReportProgress(Math.Floor(100 * CompletedWorkers.Count / WorkerProcesses.Count))
                ' Lets pending window messages be processed while this loop waits on the
                ' converters.
                System.Windows.Forms.Application.DoEvents()
                System.Threading.Thread.Sleep(25)
            Loop

        Catch ex As Exception
            ' Any failure cancels the run and is passed to HandleException. Finally still reports
            ' 100, closes the shared Word instance (Nothing if no converter started) and disposes
            ' the last filtered table.
            e.Cancel = True
            Me.HandleException(ex)
        Finally
            Me.ReportProgress(100)
            WIC.Common.OfficeAutomation.CloseWord(wordApp)
            If Not mailMergeTable Is Nothing Then
                mailMergeTable.Dispose()
                mailMergeTable = Nothing
            End If
            ' A second collection picks up objects whose finalizers ran during the first, which
            ' helps release Word automation references.
            GC.Collect()
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the item's files with one attachment.pdf pointing at the converted file. EmailURL
    ''' is split at its first colon into host and port, with a default port of "25": "relay:587"
    ''' gives "relay" and "587", and "relay" gives "relay" and "25". Events are raised only while
    ''' the generator is busy and not cancelling, and the converter is always cleaned up.
    ''' </summary>
    Private Sub OnEmailConversionComplete(ByVal sender As Object, ByVal RunId As Integer, ByVal RunData As Object, ByVal DestinationTarget As String)
        Try
            Dim mailMergeItem As MailMergeItem = DirectCast(RunData, MailMergeItem)
            mailMergeItem.Files.Clear()
            mailMergeItem.Files.Add(New MailMergeFile("attachment.pdf", DestinationTarget))
            Dim serverUrl As String = mailMergeItem.Medium.EmailURL
            Dim serverIp As String = If(serverUrl.Contains(":"), serverUrl.Substring(0, serverUrl.IndexOf(":")), serverUrl)
            Dim serverPort As String = If(serverUrl.Contains(":"), serverUrl.Substring(serverUrl.IndexOf(":") + 1), "25")
            Dim mailMessageXml As String = mailMergeItem.ToMailMessageXml
            If Me.IsBusy AndAlso Not Me.CancellationPending Then RaiseEvent EmailDocumentCreated(serverIp, serverPort, mailMessageXml)
            If Me.IsBusy AndAlso Not Me.CancellationPending Then RaiseEvent DocumentSubmitted(CType(RunData, MailMergeItem))
        Finally
            'Clean up new doc.
            If TypeOf sender Is WordprocessingDocumentConverter Then
                DirectCast(sender, WordprocessingDocumentConverter).CleanUp()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the email handler, but with a .tif attachment; FaxURL is passed through
    ''' unsplit.
    ''' </summary>
    Private Sub OnFaxConversionComplete(ByVal sender As Object, ByVal RunId As Integer, ByVal RunData As Object, ByVal DestinationTarget As String)
        Try
            Dim mailMergeItem As MailMergeItem = DirectCast(RunData, MailMergeItem)
            mailMergeItem.Files.Clear()
            mailMergeItem.Files.Add(New MailMergeFile("attachment.tif", DestinationTarget))
            If Me.IsBusy AndAlso Not Me.CancellationPending Then RaiseEvent FaxDocumentCreated(mailMergeItem.Medium.FaxURL, mailMergeItem.ToFaxMessageXml)
            If Me.IsBusy AndAlso Not Me.CancellationPending Then RaiseEvent DocumentSubmitted(CType(RunData, MailMergeItem))
        Finally
            'Clean up new doc.
            If TypeOf sender Is WordprocessingDocumentConverter Then
                DirectCast(sender, WordprocessingDocumentConverter).CleanUp()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' While the run is active, saves the converter's document to the medium's OutputPath and
    ''' raises both events. A failure here is routed to OnChildExceptionOccured so the converter is
    ''' recorded as failed, and CleanUp always runs.
    ''' </summary>
    Private Sub OnPrintConversionComplete(ByVal sender As Object, ByVal RunId As Integer, ByVal RunData As Object, ByVal DestinationTarget As String)
        Try
            If Me.IsBusy AndAlso Not Me.CancellationPending Then
                If TypeOf sender Is WordprocessingDocumentConverter Then
                    SaveOutputFile(CType(RunData, MailMergeItem), DirectCast(sender, WordprocessingDocumentConverter).Document)
                End If
                RaiseEvent PrintDocumentCreated(CType(RunData, MailMergeItem).Recipient)
                RaiseEvent DocumentSubmitted(CType(RunData, MailMergeItem))
            End If
        Catch ex As Exception
            OnChildExceptionOccured(sender, ex)
        Finally
            'Clean up new doc.
            If TypeOf sender Is WordprocessingDocumentConverter Then
                DirectCast(sender, WordprocessingDocumentConverter).CleanUp()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Records each failing converter once. For cancellations, only the first one raises
    ''' ChildExceptionOccured, and its ExceptionLogId, read after the event, is stored; later
    ''' cancelled converters are given that same id without an event. Any other exception always
    ''' raises the event. On Error Resume Next keeps errors from escaping back into the converter.
    ''' </summary>
    Private Sub OnChildExceptionOccured(ByVal sender As Object, ByVal ex As Exception)
        On Error Resume Next
        If Not Me.FailedProcesses.Contains(sender) AndAlso TypeOf sender Is WordprocessingDocumentConverter Then
            If TypeOf ex Is OperationCanceledException Then
                If Me.CancellationLogId = 0 Then
                    RaiseEvent ChildExceptionOccured(sender, ex)
                    Me.CancellationLogId = DirectCast(sender, WordprocessingDocumentConverter).ExceptionLogId
                Else
                    DirectCast(sender, WordprocessingDocumentConverter).ExceptionLogId = Me.CancellationLogId
                End If
            Else
                RaiseEvent ChildExceptionOccured(sender, ex)
            End If
            Me.FailedProcesses.Add(DirectCast(sender, WordprocessingDocumentConverter))
        End If
    End Sub

    ''' <summary>
    ''' Tallies outcomes from each converter's Exception and ConversionMode. When WorkerProcesses is
    ''' Nothing, no run has been set up, so no event is raised and nothing is cleaned up. e is
    ''' Nothing on the cancellation path, so the base OnAfterProcessData runs only after normal
    ''' completion.
    ''' </summary>
    Private Sub ShowSummary(Optional ByVal e As System.ComponentModel.DoWorkEventArgs = Nothing)
        Dim emailCount As Integer = 0
        Dim faxCount As Integer = 0
        Dim printCount As Integer = 0
        Dim exceptionCount As Integer = 0
        If Not WorkerProcesses Is Nothing Then
            For Each wp As WordprocessingDocumentConverter In WorkerProcesses
                If wp.Exception Is Nothing Then
                    Select Case wp.ConversionMode
                        Case WordprocessingDocumentConverter.ConversionModeEnum.Email
                            emailCount += 1
                        Case WordprocessingDocumentConverter.ConversionModeEnum.Print
                            printCount += 1
                        Case WordprocessingDocumentConverter.ConversionModeEnum.Fax
                            faxCount += 1
                    End Select
                Else
                    exceptionCount += 1
                End If
            Next
            If Not e Is Nothing Then MyBase.OnAfterProcessData(e)
            RaiseEvent ProcessingComplete(emailCount, faxCount, printCount, exceptionCount, Me.FailedProcesses)
            Cleanup()
        End If
    End Sub


    ''' <summary>
    ''' Normal completion path into ShowSummary; a failure cancels and is handled rather than
    ''' propagated.
    ''' </summary>
    Protected Overrides Sub OnAfterProcessData(ByVal e As DoWorkEventArgs)
        Try
            ShowSummary(e)
        Catch ex As Exception
            e.Cancel = True
            Me.HandleException(ex)
        End Try
    End Sub
#End Region


#Region " Cleanup "
    ''' <summary>
    ''' Cancels busy converters, disposes each one and clears the list. Also disposes the data
    ''' source, so DataSource must be set again before another run, and clears the template image
    ''' lists and the cached hash text.
    ''' </summary>
    Private Sub Cleanup()
        If Not mWorkerProcesses Is Nothing Then
            For Each worker As WordprocessingDocumentConverter In mWorkerProcesses
                If worker.IsBusy Then worker.CancelAsync()
                worker.Dispose()
            Next
            mWorkerProcesses.Clear()
        End If
        If Not mDataSource Is Nothing Then
            mDataSource.Dispose()
            mDataSource = Nothing
        End If
        If Not ImageHashes Is Nothing Then
            ImageHashes.Clear()
        End If
        If Not Images Is Nothing Then
            For Each i As Byte() In Images
                i = Nothing
            Next
            Images.Clear()
        End If
        mImageHashList = Nothing
    End Sub
#End Region

#Region " EventHandlers "
    ''' <summary>
    ''' Cleanup also runs when the whole generator is cancelled; On Error Resume Next keeps that
    ''' from throwing inside the event.
    ''' </summary>
    Private Sub MailMergeDocumentGenerator_RunWorkerCancelled() Handles MyBase.RunWorkerCancelled
        On Error Resume Next
        Cleanup()
    End Sub
#End Region

#Region " File Methods "
    ''' <summary>
    ''' Writes the document only when the item has a medium with a non-empty OutputPath; otherwise
    ''' nothing is saved.
    ''' </summary>
    Private Sub SaveOutputFile(ByVal Item As MailMergeItem, ByVal Document As WordProcessingDocument)
        If Not Item.Medium Is Nothing Then
            If Not String.IsNullOrEmpty(Item.Medium.OutputPath) Then
                Document.Save(Item.Medium.OutputPath)
            End If
        End If
    End Sub
#End Region

End Class
End Namespace
