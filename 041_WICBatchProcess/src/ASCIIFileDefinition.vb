''' <summary>
''' Holds the layout of one exported ASCII file: the record identifiers for header, detail, summary
''' and footer lines, the state code, sequence number and filename prefix, and one field-mapping
''' list per record kind. ExportManager copies StateCode, HeaderRecordId, SeqNumber and
''' FilenamePrefix into a HeaderRecord, writes each detail line as DetailsRecordId followed by the
''' DetailsFieldMapping fields, and starts the footer line with FooterRecordId.
''' </summary>
<Serializable()> Public Class ASCIIFileDefinition

#Region " Member Variables "
    ''' <summary>
    ''' Protected, like mSeqNumber, so derived definitions can assign them directly without going
    ''' through the property setters.
    ''' </summary>
    Protected mStateCode As String
    Private mFilenamePrefix As String
    Private mHeaderRecordId As String
    Private mDetailsRecordId As String
    Private mFooterRecordId As String
    Private mSummaryRecordId As String
    Protected mSeqNumber As String
    Private mHeaderFieldMapping As ASCIIFieldMappings
    Private mDetailsFieldMapping As ASCIIFieldMappings
    Private mSummaryFieldMapping As ASCIIFieldMappings
    Private mFooterFieldMapping As ASCIIFieldMappings
#End Region

    ''' <summary>
    ''' Creates all four mapping lists empty so the getters return a usable list even when a record
    ''' kind has no fields; the setters can still replace a list with Nothing.
    ''' </summary>
    Public Sub New()
        mHeaderFieldMapping = New ASCIIFieldMappings
        mDetailsFieldMapping = New ASCIIFieldMappings
        mSummaryFieldMapping = New ASCIIFieldMappings
        mFooterFieldMapping = New ASCIIFieldMappings
    End Sub

    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property

    Public Property FilenamePrefix() As String
        Get
            Return mFilenamePrefix
        End Get
        Set(ByVal Value As String)
            ' Trims surrounding spaces because the prefix is joined straight into the file name; a
            ' Nothing value throws here.
            mFilenamePrefix = Value.Trim
        End Set
    End Property

    Public Property HeaderRecordId() As String
        Get
            Return mHeaderRecordId
        End Get
        Set(ByVal Value As String)
            mHeaderRecordId = Value
        End Set
    End Property

    Public Property FooterRecordId() As String
        Get
            Return mFooterRecordId
        End Get
        Set(ByVal Value As String)
            mFooterRecordId = Value
        End Set
    End Property

    Public Property SummaryRecordId() As String
        Get
            Return mSummaryRecordId
        End Get
        Set(ByVal Value As String)
            mSummaryRecordId = Value
        End Set
    End Property

    Public Property DetailsRecordId() As String
        Get
            Return mDetailsRecordId
        End Get
        Set(ByVal Value As String)
            mDetailsRecordId = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept as text because it becomes part of the file name, and for FI issuance files outside the
    ''' CSC format it is also the file extension.
    ''' </summary>
    Public Property SeqNumber() As String
        Get
            Return mSeqNumber
        End Get
        Set(ByVal Value As String)
            mSeqNumber = Value
        End Set
    End Property

    Public Property HeaderFieldMapping() As ASCIIFieldMappings
        Get
            Return mHeaderFieldMapping
        End Get
        Set(ByVal Value As ASCIIFieldMappings)
            mHeaderFieldMapping = Value
        End Set
    End Property

    Public Property DetailsFieldMapping() As ASCIIFieldMappings
        Get
            Return mDetailsFieldMapping
        End Get
        Set(ByVal Value As ASCIIFieldMappings)
            mDetailsFieldMapping = Value
        End Set
    End Property

    Public Property SummaryFieldMapping() As ASCIIFieldMappings
        Get
            Return mSummaryFieldMapping
        End Get
        Set(ByVal Value As ASCIIFieldMappings)
            mSummaryFieldMapping = Value
        End Set
    End Property

    Public Property FooterFieldMapping() As ASCIIFieldMappings
        Get
            Return mFooterFieldMapping
        End Get
        Set(ByVal Value As ASCIIFieldMappings)
            mFooterFieldMapping = Value
        End Set
    End Property

End Class
