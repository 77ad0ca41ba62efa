' Builds the header line of an exported ASCII file and the file name that goes with it. The caller
' sets StateCode, RecordId, SequenceNumber and FilenamePrefix, then calls
' GenerateExportHeaderRecord, which fills the from and to machine ids, the file date, the file
' name and an eight-space version id according to the file type and the CSC-format business rule.
' GetExportHeaderRecord then pads the name to ten characters and joins record id, machine ids,
' date, name and version into one line, so it must follow GenerateExportHeaderRecord. Date text
' comes from GetDateString, which reads the clock once per call.
Imports DRALENIA.BPDS.BusinessObject
Imports System.Text
Imports WIC.LocalCache

Public Class HeaderRecord
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Member Variable "
    Private mFilenamePrefix As String
    Private mRecordId As String
    Private mStateCode As String
    Private mSequenceNumber As String
    Private mFromMachineId As String
    Private mToMachineId As String
    Private mFileName As String
    Private mFileDate As String
    Private mVersionId As String
    Private mProgramCode As String
    ''' <summary>
    ''' Minimum width of the file-name field in the header line; shorter names are space-padded and
    ''' longer ones kept whole.
    ''' </summary>
    Private Const ReqdFileNameLength As Int16 = 10
#End Region
    Public Property FilenamePrefix() As String
        Get
            Return mFilenamePrefix
        End Get
        Set(ByVal Value As String)
            mFilenamePrefix = Value
        End Set
    End Property
    Public Property RecordId() As String
        Get
            Return mRecordId
        End Get
        Set(ByVal Value As String)
            mRecordId = Value
        End Set
    End Property
    Public Property SequenceNumber() As String
        Get
            Return mSequenceNumber
        End Get
        Set(ByVal Value As String)
            mSequenceNumber = Value
        End Set
    End Property
    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property
    Public Property FromMachineId() As String
        Get
            Return mFromMachineId
        End Get
        Set(ByVal Value As String)
            mFromMachineId = Value
        End Set
    End Property
    Public Property ToMachineId() As String
        Get
            Return mToMachineId
        End Get
        Set(ByVal Value As String)
            mToMachineId = Value
        End Set
    End Property
    Public Property FileName() As String
        Get
            Return mFileName
        End Get
        Set(ByVal Value As String)
            mFileName = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as text. After GenerateExportHeaderRecord that text is YYYYMMDD, and this getter
    ''' converts it back to a date.
    ''' </summary>
    Public Property FileDate() As Date
        Get
            Dim parsedDate As Date
            ' Text that is not exactly yyyyMMdd falls back to VB date conversion, which throws
            ' InvalidCastException when the text is not a date.
            If Date.TryParseExact(mFileDate, "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture, _
                                  System.Globalization.DateTimeStyles.None, parsedDate) Then
                Return parsedDate
            End If
            Return CType(mFileDate, Date)
        End Get
        Set(ByVal Value As Date)
            ' The setter stores VB's general date text, not YYYYMMDD, so a value set here is read
            ' back through the fallback conversion.
            mFileDate = CType(Value, String)
        End Set
    End Property
    Public Property VersionId() As String
        Get
            Return mVersionId
        End Get
        Set(ByVal Value As String)
            mVersionId = Value
        End Set
    End Property
    Public Property ProgramCode() As String
        Get
            Return mProgramCode
        End Get
        Set(ByVal Value As String)
            mProgramCode = Value
        End Set
    End Property

    ' This function creates the header record based on the file type being exported
    ' and sets the respective values needed for the header record of that file
    Public Sub GenerateExportHeaderRecord(ByVal fileType As BankingProcessFileTypes)
        ' Only these five file types get a from-machine id of the state code plus "8888"; every
        ' other type, and the to-machine id in all cases, uses six question marks.
        If fileType = BankingProcessFileTypes.bpftVendorFile Or _
           fileType = BankingProcessFileTypes.bpftStampFile Or _
           fileType = BankingProcessFileTypes.bpftPriceFile Or _
           fileType = BankingProcessFileTypes.bpftFIIssuanceFile Or _
           fileType = BankingProcessFileTypes.bpftStopPayFile Then
            mFromMachineId = mStateCode & "8888"
        Else
            mFromMachineId = "??????"
        End If
        mToMachineId = "??????"

        'TFS 2121, in file names, the date is reduced to 4 characters in the old format (EN split file project).
        If fileType = BankingProcessFileTypes.bpftFIIssuanceFile Then
            ' The name is prefix, state code and MMDD, for example "0307" for month 3 day 7; the
            ' full YYYYMMDD is then stored for the header line.
            mFileDate = GetDateString(format:="MMDD")
            mFileName = mFilenamePrefix & mStateCode & mFileDate
            mFileDate = GetDateString(format:="")    ' needed for header record
        Else
            ' Other types use the sequence number in the name and no date; the CSC format puts the
            ' state code in front of the prefix.
            mFileDate = GetDateString()
            'For CSC file name change as on 11/02/2016 changes.
            If BusinessRules.IsEODBankUsesCSCFileFormat Then
                mFileName = mStateCode & mFilenamePrefix & mSequenceNumber
            Else
                mFileName = mFilenamePrefix & mSequenceNumber
            End If
        End If

        ' Eight spaces fill the version field of the header line.
        mVersionId = Space(8)
    End Sub

    Public Function GetExportHeaderRecord() As String
        ' Pads mFileName itself, so FileName returns the padded value after this call; a
        ' seven-character name gains three trailing spaces.
        If mFileName.Length < ReqdFileNameLength Then
            mFileName = mFileName.PadRight(ReqdFileNameLength, " "c)
        End If
        ' The line is the record id, 6 or more from-machine characters, 6 to-machine characters, 8
        ' date characters, at least 10 name characters and 8 spaces.
        GetExportHeaderRecord = mRecordId & mFromMachineId & mToMachineId & _
               mFileDate & mFileName & mVersionId
    End Function

    'This function returns date as YYYYMMDD
    Private Function GetDateString(Optional ByVal format As String = "") As String
        Dim dateString As New StringBuilder
        Dim day, month, year As String
        day = String.Empty
        month = String.Empty
        ' Date.Now is read once so year, month and day all come from the same instant.
        Dim currentDate As Date = Date.Now
        year = CType(currentDate.Year, String)
        ' returns string as YYYYMMDD
        If currentDate.Month < 10 Then
            month = "0"
        End If

        month = month & CType(currentDate.Month, String)

        If currentDate.Day < 10 Then
            day = "0"
        End If
        day = day & CType(currentDate.Day, String)

        ' Any format other than "MMDD", including the empty default, yields YYYYMMDD.
        If format = "MMDD" Then ' if no year needed
            dateString.Append(month).Append(day)
        Else
            dateString.Append(year).Append(month).Append(day)
        End If
        Return dateString.ToString
    End Function

    ''' <summary>
    ''' Does nothing; unlike most business objects here, this one loads no field mappings.
    ''' </summary>
    Protected Overrides Sub InitObject()
    End Sub

    Public Overrides Sub Verify()
    End Sub
End Class
