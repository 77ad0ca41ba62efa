' Writes a fixed-width ASCII export file from an ASCIIFileDefinition and a collection of business
' objects. ExportFile drives a fixed sequence: SaveHeaderRecord builds a HeaderRecord, takes its
' file name, opens the output file and writes the header line; SaveDetailRecords writes one line
' per business object from the details field mappings; SaveFooterRecord writes the record count;
' ClearResources closes the writer. The definition, collection, file type, file name and open
' StreamWriter live in fields shared by these steps, so the header step must run first. Dispose
' also closes any writer left open when an exception stops ExportFile early.
Imports System.IO
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.BusinessObject
Imports WIC.LocalCache

Public Class ExportManager
    Implements IDisposable

#Region " Member Variables "
    Private mASCIIFileDefinition As ASCIIFileDefinition
    Private mFilename As String
    Private mStreamWriter As StreamWriter
    ''' <summary>
    ''' Set this before ExportFile; the output path is this folder, a backslash, the file name and
    ''' an extension.
    ''' </summary>
    Private mExportFileFolder As String
    Private mBusinessObjectCollection As BusinessObjectCollection
    Private mHeaderRecord As HeaderRecord
    Private mFileType As BankingProcessFileTypes
#End Region

    Public Property ExportFileFolder() As String
        Get
            Return mExportFileFolder
        End Get
        Set(ByVal Value As String)
            mExportFileFolder = Value
        End Set
    End Property

    ''' <summary>
    ''' Order matters: the header step opens the file that every later write uses, and the footer
    ''' counts the same collection the detail loop walks.
    ''' </summary>
    Public Sub ExportFile(ByVal fileMapping As ASCIIFileDefinition, _
                          ByVal boCollection As BusinessObjectCollection, fileType As BankingProcessFileTypes)
        mASCIIFileDefinition = fileMapping
        mBusinessObjectCollection = boCollection
        mFileType = fileType
        SaveHeaderRecord(fileType)
        SaveDetailRecords()
        SaveFooterRecord()
        ClearResources()
    End Sub

#Region " Opening The File "

    ' Open the output file.
    Private Sub OpenFile()
        '  Create an instance of StreamWriter to write text to a file.
        Dim sb As New System.Text.StringBuilder
        Try
            ' A file name that is empty or all spaces throws FileNotFoundException before any file
            ' is created; a Nothing name throws on Trim.
            If mFilename.Trim.Length > 0 Then
                mFilename = mFilename
            Else
                Throw New FileNotFoundException(mFilename)
            End If

            sb.Append(mExportFileFolder)
            sb.Append("\")
            sb.Append(mFilename)

            ' FI issuance files end in .TXT under the CSC format and otherwise in "." plus the
            ' sequence number; every other file type ends in .TXT.
            If mFileType = BankingProcessFileTypes.bpftFIIssuanceFile Then
                If BusinessRules.IsEODBankUsesCSCFileFormat Then
                    sb.Append(".TXT")
                Else
                    sb.Append("." & mASCIIFileDefinition.SeqNumber)
                End If

            Else
                sb.Append(".TXT")
            End If

            'Create a new file
            mStreamWriter = File.CreateText(sb.ToString)
        Catch ex As System.Exception
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            sb = Nothing
        End Try
    End Sub
#End Region

#Region " Saving Header Record "

    Private Sub SaveHeaderRecord(ByVal fileType As BankingProcessFileTypes)
        mHeaderRecord = New HeaderRecord
        mHeaderRecord.StateCode = mASCIIFileDefinition.StateCode
        mHeaderRecord.RecordId = mASCIIFileDefinition.HeaderRecordId
        mHeaderRecord.SequenceNumber = mASCIIFileDefinition.SeqNumber
        mHeaderRecord.FilenamePrefix = mASCIIFileDefinition.FilenamePrefix
        mHeaderRecord.GenerateExportHeaderRecord(fileType)
        ' The name is read before GetExportHeaderRecord pads it to ten characters, so the file on
        ' disk uses the unpadded name while the header line carries the padded form.
        mFilename = mHeaderRecord.FileName
        OpenFile()
        WriteToFile(mHeaderRecord.GetExportHeaderRecord)

    End Sub

#End Region

#Region " Saving Detail Records "

    Private Sub SaveDetailRecords()
        For Each BusinessObject As BusinessObject In Me.mBusinessObjectCollection
            WriteToFile(GetDetailsRecord(BusinessObject))
        Next
    End Sub

    Private Function GetDetailsRecord(ByVal BusinessObject As BusinessObject) As String
        Dim mASCIIFieldMapping As ASCIIFieldMapping
        Dim sb As New System.Text.StringBuilder
        Dim tempStr As String

        Try
            sb.Append(mASCIIFileDefinition.DetailsRecordId)
            ' Fields are appended in list order; FromPosition and ToPosition are not consulted, so
            ' the list order alone fixes each field's column.
            For Each mASCIIFieldMapping In mASCIIFileDefinition.DetailsFieldMapping
                ' Get the value from the business object based on the mapping.PropertyName.
                tempStr = CType(BusinessObject.GetValue(mASCIIFieldMapping.PropertyName), String)
                ' A property with no value becomes an empty string, which the padding step then
                ' fills to the full width.
                If tempStr Is Nothing Then
                    tempStr = String.Empty
                End If
                If mASCIIFieldMapping.Type = ASCIIFieldTypeEnum.afDecimal Then
                    ' Remove the decimal
                    If tempStr.IndexOf(".") > 0 Then
                        ' Only the first dot is dropped, and only when it is not the first
                        ' character, so "12.50" becomes "1250" with the decimal point implied.
                        tempStr = tempStr.Remove(tempStr.IndexOf("."), 1)
                    End If
                ElseIf mASCIIFieldMapping.Type = ASCIIFieldTypeEnum.afDate Then
                    ' If the Date value is not set
                    If tempStr = "12:00:00 AM" Then
                        ' This text is treated as an unset date and exported as blanks after
                        ' padding.
                        tempStr = ""
                    ElseIf tempStr.IndexOf("/") > 0 Then ' Remove the forward slash("/")
                        ' Text containing a slash after the first character is re-parsed and
                        ' written as YYYYMMDD; other date text passes through unchanged.
                        tempStr = FormatDateString(tempStr)
                    End If
                End If

                ' Determine if we need to pad the value.
                Dim PadCount As Integer = mASCIIFieldMapping.Length - tempStr.Length
                Dim strTemp As New System.Text.StringBuilder
                ' Example: afDecimal "1250" with Length 8 gives PadCount 4 and "00001250"; a value
                ' of another type, "AB" with Length 5, gives "AB   ". When the value is already as
                ' long or longer, PadCount is zero or negative and the text is written
                ' untruncated.
                If PadCount > 0 Then    ' Pad it
                    Dim pad As String = " "
                    If mASCIIFieldMapping.Type = ASCIIFieldTypeEnum.afDecimal Then
                        strTemp.Append("0", PadCount)
                        strTemp.Append(tempStr)
                    ElseIf mASCIIFieldMapping.Type = ASCIIFieldTypeEnum.afNumString Then
                        strTemp.Append("0", PadCount)
                        strTemp.Append(tempStr)
                    Else
                        strTemp.Append(tempStr)
                        strTemp.Append(" ", PadCount)
                    End If
                    tempStr = strTemp.ToString
                End If
                sb.Append(tempStr)
            Next
        Catch ex As System.Exception
            WIC.Common.Utilities.Rethrow(ex)
        End Try
        Return sb.ToString
    End Function

#End Region

#Region " Saving Footer Record "

    Private Sub SaveFooterRecord()
        WriteToFile(GetFooterRecord)
    End Sub

    ''' <summary>
    ''' Builds FooterRecordId followed by the detail count zero-padded to five digits: 42 objects
    ''' give "00042", and counts above 99999 print in full and widen the line.
    ''' </summary>
    Private Function GetFooterRecord() As String
        ' Use the detail count to determine the number of records in the file
        Dim str As String = mASCIIFileDefinition.FooterRecordId & Me.mBusinessObjectCollection.Count.ToString.PadLeft(5, "0")
        Return str
    End Function
#End Region

    Private Sub WriteToFile(ByVal Message As String)
        ' Needs the writer opened by OpenFile; if called before SaveHeaderRecord, it fails on a
        ' Nothing writer.
        mStreamWriter.WriteLine(Message)
    End Sub

    Public Sub Dispose() Implements System.IDisposable.Dispose
        ClearResources()
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The writer is set to Nothing after closing, so the second call, from Dispose after a
    ''' completed ExportFile, does nothing.
    ''' </summary>
    Private Sub ClearResources()
        If mStreamWriter IsNot Nothing Then
            mStreamWriter.Close()
            mStreamWriter = Nothing
        End If
    End Sub

    Private Function FormatDateString(ByVal dateStr As String) As String
        ' DateTime.Parse reads the text using the current culture's date order.
        Dim objDate As DateTime = DateTime.Parse(dateStr)
        Dim sb As New System.Text.StringBuilder
        With sb
            .Append(objDate.Year.ToString)
            ' Month and day are zero-padded to two digits, so month 3 and day 7 append "03" then
            ' "07" after the year.
            If objDate.Month < 10 Then .Append("0")
            .Append(objDate.Month.ToString)
            If objDate.Day < 10 Then .Append("0")
            .Append(objDate.Day.ToString)
        End With
        Return sb.ToString
    End Function

End Class
