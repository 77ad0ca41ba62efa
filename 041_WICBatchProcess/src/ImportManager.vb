' Reads fixed-width bank files from the import folder, turns each line into business objects as
' the BankingPaidFileDefinition describes, and moves finished files to a destination folder with a
' .done extension. ImportFile lists the source files matching the definition's prefix and the
' source extension. It orders them by the date held in the last six characters of their names,
' falling back to creation time, then runs ProcessFile on each and gathers the results.
' ProcessFile picks each line's record kind from its three-character ID, and GetBusinessObject
' slices fields by mapped position and converts them by type. The folders, extension and
' definition given to the constructor are shared by listing, parsing and Move, which the caller
' invokes separately.
Imports System.IO
Imports System.Text
Imports System.Reflection
Imports WIC.Common.Utilities

Public Class ImportManager
    Implements IDisposable

    ''' <summary>
    ''' Extension given to files moved into the destination folder; it is also used when listing
    ''' that folder and when checking for an already-moved file.
    ''' </summary>
    Private Const DEST_EXT As String = ".done"

    ''' <summary>
    ''' Raised during ImportFile with the sort-failure text and with the sort method finally chosen.
    ''' </summary>
    Public Event UpdateLog(ByVal sMessage As String)

    ''' <summary>
    ''' ImportFile only ever chooses sdAscending; FileInfoComparer swaps its operands for
    ''' sdDescending.
    ''' </summary>
    Private Enum SortDirection
        sdAscending
        sdDescending
    End Enum

    Private mASCIIFileDefinition As ASCIIFileDefinition

    Private mDestFileFolder As String
    ''' <summary>
    ''' Appended as-is both to the listing filter and to PhysicalFileName in Move, so it must
    ''' include its leading dot for Move to rebuild the original file name.
    ''' </summary>
    Private mSrceFileExt As String
    Private mImportFileFolder As String
    ''' <summary>
    ''' Supplies the name prefix for listings plus the record IDs and field mappings that drive
    ''' ProcessFile.
    ''' </summary>
    Private mFileDef As BankingPaidFileDefinition

    Public Property ImportFileFolder() As String
        Get
            Return mImportFileFolder
        End Get
        Set(value As String)
            mImportFileFolder = value

        End Set
    End Property

#Region "Contructor/Distructor"
    ''' <summary>
    ''' Only stores the values; nothing is checked here, so a blank destination folder surfaces only
    ''' when Move is called.
    ''' </summary>
    Public Sub New(ByVal srceFileFolder As String, ByVal destFileFolder As String, ByVal srceFileExt As String, FileDef As BankingPaidFileDefinition)
        Me.mImportFileFolder = srceFileFolder
        Me.mDestFileFolder = destFileFolder
        Me.mSrceFileExt = srceFileExt
        Me.mFileDef = FileDef
    End Sub
#End Region

#Region "Process File"
    ''' <summary>
    ''' Files are parsed in sorted order and collected into one FileInfos; nothing is moved here.
    ''' </summary>
    Public Function ImportFile(ByVal BusinessObject As DRALENIA.BPDS.BusinessObject,
                               ByVal FilePortion As FilePortion) As FileInfos
        Try
            Dim sSortMethod As String = "None"
            Dim files() As System.IO.FileInfo = ListSrceDirectoryFiles()
            ' Array.Sort reports a comparer failure as an InvalidOperationException whose inner
            ' exception carries the comparer's own message, hence both messages are logged.
            Try
                Dim fileNameComparer As BankFileNameXXXXMMddyyComparer = New BankFileNameXXXXMMddyyComparer()
                Array.Sort(files, fileNameComparer)
                sSortMethod = "FileNameXXXXMMddyy"
            Catch ex As Exception
                Dim sErr As String = "Exception in BankFileNameXXXXMMddyyComparer Sort Routine:" & ex.Message
                If ex.InnerException IsNot Nothing Then
                    sErr &= vbCrLf & ex.InnerException.Message
                End If
                RaiseEvent UpdateLog(sErr)
            End Try
            ' sSortMethod is still None only when the name sort threw, so the fallback reorders
            ' the whole array by creation time, oldest first.
            If sSortMethod = "None" Then
                Dim comparer As FileInfoComparer = New FileInfoComparer
                comparer.PropertyName = "CreationTime"
                comparer.Direction = ImportManager.SortDirection.sdAscending
                Array.Sort(files, CType(comparer, System.Collections.IComparer))
                sSortMethod = "CreationTime"
            End If
            RaiseEvent UpdateLog("FileSortMethod=" & sSortMethod)
            Dim importFilesInfo As FileInfos = New FileInfos
            ' A parse failure in any file leaves the loop for the outer Catch, so files after it
            ' are not parsed.
            For Each file In files
                importFilesInfo.Add(ProcessFile(file.FullName, BusinessObject, FilePortion))
            Next
            Return importFilesInfo
        Catch ex As Exception
            Rethrow(ex)
        End Try
        Return Nothing
    End Function
#End Region

#Region "Dispose"
    ''' <summary>
    ''' The class holds no stream or handle between calls; Dispose only suppresses finalization.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Try
            GC.SuppressFinalize(Me)
        Catch ex As Exception
            Rethrow(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Builds a zero-padded date from the current clock, giving MMDD when format is exactly MMDD
    ''' and yyyyMMdd otherwise; month 3 and day 7 give 0307.
    ''' </summary>
    Private Function GetDateString(ByVal format As String) As String
        Dim sDateString As New StringBuilder
        Dim day As String = String.Empty
        Dim month As String = String.Empty
        Dim year As String = DateTime.Now.Year.ToString
        If DateTime.Now.Month < 10 Then
            month = "0"
        End If
        month &= DateTime.Now.Month.ToString

        If DateTime.Now.Day < 10 Then
            day = "0"
        End If
        day &= DateTime.Now.Day.ToString

        If format = "MMDD" Then
            sDateString.Append(month).Append(day)
        Else
            sDateString.Append(year).Append(month).Append(day)
        End If
        Return sDateString.ToString()
    End Function

    ''' <summary>
    ''' Matches moved files named prefix, anything, then the date as MMddyy and .done; the ByRef
    ''' parameters are only read.
    ''' </summary>
    Public Function ListDestDirectoryFiles(ByRef fileNamePrefix As String, _
                                            ByRef fileDate As Date) As System.IO.FileInfo()

        Dim directory As DirectoryInfo = New DirectoryInfo(mDestFileFolder)
        Return directory.GetFiles(fileNamePrefix + "*" + fileDate.ToString("MMddyy") + DEST_EXT)

    End Function

    ''' <summary>
    ''' Narrows the source listing to names whose part just before the extension is fileDate as
    ''' MMddyy.
    ''' </summary>
    Public Function ListSrceDirectoryFiles(ByRef fileDate As Date) As System.IO.FileInfo()
        Return ListSrceDirectoryFiles(fileDate.ToString("MMddyy"))
    End Function

    ''' <summary>
    ''' With the default empty fileName the filter is just prefix*extension, which is how ImportFile
    ''' picks up every pending file.
    ''' </summary>
    Private Function ListSrceDirectoryFiles(Optional ByRef fileName As String = "") As System.IO.FileInfo()


        Dim directoryFilter As String = mFileDef.FilenamePrefix + "*" + fileName + mSrceFileExt
        Dim directory As DirectoryInfo = New DirectoryInfo(mImportFileFolder)
        Return directory.GetFiles(directoryFilter)

    End Function
#Region "File Move/Date"
    ''' <summary>
    ''' Move the files to the success folder
    ''' </summary>
    ''' <param name="fileInfo"></param>
    ''' <remarks></remarks>
    Public Sub Move(ByVal fileInfo As FileInfo)

        ' Checked first so a blank destination never reaches CreateDirectory or File.Move.
        If (mDestFileFolder Is Nothing OrElse mDestFileFolder.Length = 0) Then
            Throw New System.Exception("Destination Folder Missing")
        End If

        ' Creates the destination on first use, so the folder need not exist beforehand.
        If (Not Directory.Exists(mDestFileFolder)) Then
            Directory.CreateDirectory(mDestFileFolder)
        End If

        'File name does not include the file-name-portion (i.e., the date) when file gets renamed with moved extension 
        Dim ORIGINAL_FILE As String = Path.Combine(mImportFileFolder, fileInfo.PhysicalFileName + mSrceFileExt)
        Dim MOVED_FILE As String = Path.Combine(mDestFileFolder, fileInfo.PhysicalFileName + DEST_EXT)
        ' File.Move throws if the source is gone or a file of that name already sits in the
        ' destination, so moving the same file twice fails.
        File.Move(ORIGINAL_FILE, MOVED_FILE)
    End Sub
    ''' <summary>
    ''' Did not used since the file-name-portion id the date therefore no need to check the file
    ''' </summary>
    ''' <param name="fileInfo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DoesMovedFileExistsForThisDay(ByVal fileInfo As FileInfo) As Boolean
        ' Builds the same destination path as Move, so it tells whether Move has already run for
        ' this PhysicalFileName.
        Dim MOVED_FILE As String = Path.Combine(mDestFileFolder, fileInfo.PhysicalFileName + DEST_EXT)
        Return File.Exists(MOVED_FILE)
    End Function
#End Region

#Region "File Processing"

    ''' <summary>
    ''' Reads one file line by line into a new result whose contents depend on fileProcess; the
    ''' reader is closed even when parsing throws.
    ''' </summary>
    Public Function ProcessFile(ByVal filename As String, _
                                        ByVal businessObject As DRALENIA.BPDS.BusinessObject, _
                                        ByVal fileProcess As FilePortion) As FileInfo


        ' Only blank names are rejected here; a missing file surfaces when OpenText throws.
        If filename.Trim.Length = 0 Then
            Throw New FileNotFoundException(filename)
        End If

        Dim fileInfo As FileInfo = New FileInfo
        fileInfo.PhysicalFileName = Path.GetFileNameWithoutExtension(filename)
        fileInfo.BusinessObject = businessObject

        ' Only its type is used, because GetBusinessObject builds a fresh instance per summary
        ' line.
        Dim reconciliationBalance As BankReconciliationItem = New BankReconciliationItem

        Dim processDetailRecords As Boolean
        Dim processFooterRecord As Boolean
        Dim processHeaderRecord As Boolean
        Dim processReconcileBalance As Boolean
        ' All enables all four record kinds. Header enables summary records only, not header
        ' records, while Detail and Footer enable only their own kind. Any other value leaves
        ' every flag False, so the result holds just the name and business object.
        Select Case fileProcess
            Case FilePortion.All
                processHeaderRecord = True
                processDetailRecords = True
                processReconcileBalance = True
                processFooterRecord = True
            Case FilePortion.Detail
                processDetailRecords = True
            Case FilePortion.Header
                processReconcileBalance = True
            Case FilePortion.Footer
                processFooterRecord = True
        End Select


        Dim File As StreamReader = Nothing
        Try
            File = System.IO.File.OpenText(filename)
            ' Peek returns -1 at end of stream, so the loop also reads a last line that has no
            ' line break.
            While (File.Peek >= 0)

                Dim CurrentLine As String = File.ReadLine

                ' The key is the first three characters upper-cased, and a line matching no ID is
                ' skipped. If two IDs are equal, only the first matching Case runs.
                Select Case Left(CurrentLine, 3).ToUpper
                    Case mFileDef.HeaderRecordId
                        If processHeaderRecord Then
                            ' Header and trailer hold one value each, so a later matching line
                            ' replaces an earlier one; detail and summary lines accumulate.
                            fileInfo.HeaderRecord = CType(GetBusinessObject(CurrentLine, New HeaderRecord, mFileDef.HeaderFieldMapping), HeaderRecord)
                        End If
                    Case mFileDef.DetailsRecordId
                        If processDetailRecords Then
                            ' Each detail line becomes a new object of the caller's business
                            ' object type; the caller's instance itself is not filled.
                            fileInfo.DetailRecords.Add(GetBusinessObject(CurrentLine, fileInfo.BusinessObject, mFileDef.DetailsFieldMapping))
                        End If
                    Case mFileDef.SummaryRecordId
                        If processReconcileBalance Then
                            fileInfo.BankReconcilations.Add(GetBusinessObject(CurrentLine, reconciliationBalance, mFileDef.SummaryFieldMapping))
                        End If
                    Case mFileDef.FooterRecordId
                        If processFooterRecord Then
                            fileInfo.TrailerRecord = CType(GetBusinessObject(CurrentLine, New FileTrailer, mFileDef.FooterFieldMapping), FileTrailer)
                        End If
                End Select
            End While
        Finally
            If File IsNot Nothing Then
                File.Close()
            End If
        End Try
        Return fileInfo
    End Function

    ''' <summary>
    ''' Creates an empty object of businessObject's runtime type through Activator, so that type
    ''' needs a public parameterless constructor and must cast to the business object base; each
    ''' mapping then fills one property.
    ''' </summary>
    Private Function GetBusinessObject(ByVal CurrentLine As String, _
                                       ByVal businessObject As Object, _
                                       ByVal FieldMappings As ASCIIFieldMappings) As DRALENIA.BPDS.BusinessObject

        Dim object1 As DRALENIA.BPDS.BusinessObject = CType(Activator.CreateInstance(businessObject.GetType), DRALENIA.BPDS.BusinessObject)

        For Each fieldMapping As ASCIIFieldMapping In FieldMappings
            ' FromPosition is 1-based, so position 1 with length 4 takes string indexes 0 to 3. A
            ' line too short for any mapping throws ArgumentOutOfRangeException and stops the
            ' whole file. Blank slices skip assignment, leaving the property at its default.
            Dim piece As String = Trim(CurrentLine.Substring(fieldMapping.FromPosition - 1, fieldMapping.Length))

            Select Case (fieldMapping.Type)
                Case ASCIIFieldTypeEnum.afChar
                    If Len(piece) > 0 Then
                        object1.SetValue(fieldMapping.PropertyName.Trim(), Convert.ToString(piece))
                    End If
                Case ASCIIFieldTypeEnum.afCharBoolean
                    If Len(piece) > 0 Then
                        ' Only y or Y gives True; any other non-blank text, such as N or 1, gives
                        ' False.
                        If LCase(piece) = "y" Then
                            object1.SetValue(fieldMapping.PropertyName.Trim(), True)
                        Else
                            object1.SetValue(fieldMapping.PropertyName.Trim(), False)
                        End If
                    End If
                Case ASCIIFieldTypeEnum.afDate
                    If Len(piece) > 0 Then
                        Dim sDateString As String = piece
                        ' Eight-character dates are read as MMDDCCYY and regrouped as MM/DD/CCYY
                        ' before parsing; other lengths are parsed as written.
                        If Len(piece) = 8 Then
                            '20110103 MMDDCCYY
                            sDateString = Microsoft.VisualBasic.Left(piece, 2) + "/" + Mid(piece, 3, 2) + "/" + Microsoft.VisualBasic.Right(piece, 4)
                        End If
                        Dim dtDateNull As Date = Nothing
                        ' The TryParse result is ignored, so on failure Date.MinValue is still
                        ' assigned.
                        Date.TryParse(sDateString, dtDateNull)
                        object1.SetValue(fieldMapping.PropertyName.Trim(), dtDateNull)
                    End If
                Case ASCIIFieldTypeEnum.afDecimal
                    If Len(piece) > 0 Then
                        ' The last two digits are taken as cents, so 12345 becomes 123.45. A
                        ' single character makes the insert index negative and throws.
                        Dim sDecimalValue As String = piece.Insert(Len(piece) - 2, ".")
                        object1.SetValue(fieldMapping.PropertyName.Trim(), Convert.ToDecimal(sDecimalValue))
                    End If
                Case ASCIIFieldTypeEnum.afInt
                    If Len(piece) > 0 Then
                        object1.SetValue(fieldMapping.PropertyName.Trim(), Convert.ToInt32(piece))
                    End If
                Case ASCIIFieldTypeEnum.afDouble
                    If Len(piece) > 0 Then
                        object1.SetValue(fieldMapping.PropertyName.Trim(), Convert.ToDouble(piece))
                    End If
                Case Else
                    If Len(piece) > 0 Then
                        ' Other types store the trimmed text unchanged, and here the property name
                        ' is passed untrimmed.
                        object1.SetValue(fieldMapping.PropertyName, piece)
                    End If
            End Select
        Next

        Return object1

    End Function


#End Region

#Region "Comparers"
    ''' <summary>
    ''' Sorts by any named property through reflection, looking it up on x's type at each
    ''' comparison; an unknown name leaves propInfo Nothing and the comparison throws.
    ''' </summary>
    Private Class FileInfoComparer
        Implements System.Collections.IComparer

        Public PropertyName As String
        Public Direction As ImportManager.SortDirection

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Try
                Dim objectType As System.Type = x.GetType()
                Dim propInfo As PropertyInfo = objectType.GetProperty(PropertyName)
                ' CaseInsensitiveComparer ignores case for strings and otherwise uses the values'
                ' own ordering, as for CreationTime dates.
                If Direction = ImportManager.SortDirection.sdAscending Then
                    Dim ascendingComparer As New CaseInsensitiveComparer
                    Return ascendingComparer.Compare(propInfo.GetValue(x, Nothing), propInfo.GetValue(y, Nothing))
                End If
                Dim descendingComparer As New CaseInsensitiveComparer
                ' Descending order comes from swapping the operands, not from negating the result.
                Return descendingComparer.Compare(propInfo.GetValue(y, Nothing), propInfo.GetValue(x, Nothing))
            Catch ex As Exception
                Rethrow(ex)
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Orders System.IO.FileInfo items by the date in the last six characters of the name before
    ''' its extension; any name that yields no date throws and fails the whole sort.
    ''' </summary>
    Private Class BankFileNameXXXXMMddyyComparer
        Implements System.Collections.IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim xDate, yDate As Date
            Dim xFile As System.IO.FileInfo = CType(x, System.IO.FileInfo)
            Dim yFile As System.IO.FileInfo = CType(y, System.IO.FileInfo)
            xDate = BankFileNameXXXXMMddyyToDate(xFile.Name)
            yDate = BankFileNameXXXXMMddyyToDate(yFile.Name)
            Dim dateComparer As New CaseInsensitiveComparer
            Return dateComparer.Compare(xDate, yDate)
        End Function

        Private Function BankFileNameXXXXMMddyyToDate(ByVal sFileName As String) As Date
            Dim sDatePart As String = Path.GetFileNameWithoutExtension(sFileName)
            ' A base name shorter than six characters throws ArgumentOutOfRangeException here.
            sDatePart = sDatePart.Substring(Len(sDatePart) - 6, 6)
            If Len(sDatePart) <> 6 Then
                Throw New Exception("Invalid file length for date parsing,sFileName=" & sFileName)
            End If
            Dim iNumeric As Integer = 0
            ' Rejects suffixes that are not an integer, such as ones containing letters.
            If Not Integer.TryParse(sDatePart, iNumeric) Then
                Throw New Exception("Last 6 Digits Not Numeric,sFileName=" & sFileName)
            End If
            Dim sDay, sMonth, sDate, sYear As String
            sYear = sDatePart.Substring(4, 2)
            sMonth = sDatePart.Substring(0, 2)
            sDay = sDatePart.Substring(2, 2)
            sDate = ""
            Try
                ' Rebuilt as MM/dd/yy and converted by CDate under the current culture, which also
                ' decides how the two-digit year expands; an impossible month or day is reported
                ' with the text that failed.
                sDate = sMonth & "/" & sDay & "/" & sYear
                Return CDate(sDate)
            Catch ex As Exception
                Throw New Exception("Cannot convert " & sDate & " to date. Ex:" & ex.Message)
            End Try
        End Function
    End Class
#End Region

End Class
