' Holds one record's SeriesId, FamilyId, Name and create/modify audit values as a BusinessObject
' subclass. Each property reads or writes only its own private field, with no checks or
' conversion, so whatever a caller assigns, including Nothing, comes back unchanged. InitObject
' takes the mappings from Mapping.ImmunizationSeriesItemMapping, loads FieldValues from them, and
' then gives the fields their defaults.
Imports DRALENIA.BPDS

''' <summary>
''' One immunization series. The properties only store values, and InitObject sets their starting
''' values.
''' </summary>
Public Class ImmunizationSeriesItem
    Inherits BusinessObject

#Region "Instance Variables"

    ''' <summary>
    ''' Each field backs exactly one property below and is otherwise touched only by InitObject.
    ''' </summary>
    Private mSeriesId As String
    Private mFamilyId As String
    Private mName As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region "Properties"

    Public Property SeriesId() As String
        Get
            Return mSeriesId
        End Get
        Set(ByVal Value As String)
            mSeriesId = Value
        End Set
    End Property

    Public Property FamilyId() As String
        Get
            Return mFamilyId
        End Get
        Set(ByVal Value As String)
            mFamilyId = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' This constructor sets no field itself, so the defaults in this class come from InitObject.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Field mappings are loaded first, then the defaults are set. Strings start as "". Dates start
    ''' at Nothing, which for a Date is 1/1/0001.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' FieldMappings has to be assigned before FieldValues.Load, because Load is handed this
        ' same mappings object.
        Me.FieldMappings = Mapping.ImmunizationSeriesItemMapping.GetMappings
        FieldValues.Load(Me.FieldMappings)

        ' These assignments come after Load, so the private fields hold these defaults when
        ' InitObject returns.
        mSeriesId = ""
        mFamilyId = ""
        mName = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
