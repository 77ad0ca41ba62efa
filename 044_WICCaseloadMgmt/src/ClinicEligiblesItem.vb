''' <summary>
''' Holds one service site's eligible-population figures for a fiscal year: counts of pregnant and
''' postpartum women, infants and children, three priority counts, and create and modify audit
''' fields. Values sit in private fields behind properties that do no checking. The constructor
''' calls InitObject to load the field mappings and reset every field.
''' </summary>
Public Class ClinicEligiblesItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Private Variables"
    ''' <summary>
    ''' Fiscal year, agency and service site are kept as strings and start as empty strings rather
    ''' than Nothing.
    ''' </summary>
    Private mFiscalYearId As String
    Private mAgencyId As String
    Private mServiceSiteId As String

    ''' <summary>
    ''' Counts are stored exactly as set, since the setters apply no range check, so a negative
    ''' value is accepted.
    ''' </summary>
    Private mPregnantWomanCount As Integer
    Private mPostPartumWomanCount As Integer
    Private mInfantCount As Integer
    Private mChildrenCount As Integer
    Private mPriority1 As Integer
    Private mPriority2 As Integer
    Private mPriority3 As Integer

    ''' <summary>
    ''' Audit fields are set only by whoever assigns these properties; nothing in this class fills
    ''' them automatically.
    ''' </summary>
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region "Properties"
    Public Property FiscalYearId() As String
        Get
            Return mFiscalYearId
        End Get
        Set(ByVal Value As String)
            mFiscalYearId = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property

    Public Property PregnantWomanCount() As Integer
        Get
            Return mPregnantWomanCount
        End Get
        Set(ByVal Value As Integer)
            mPregnantWomanCount = Value
        End Set
    End Property

    Public Property PostPartumWomanCount() As Integer
        Get
            Return mPostPartumWomanCount
        End Get
        Set(ByVal Value As Integer)
            mPostPartumWomanCount = Value
        End Set
    End Property

    Public Property InfantCount() As Integer
        Get
            Return mInfantCount
        End Get
        Set(ByVal Value As Integer)
            mInfantCount = Value
        End Set
    End Property

    Public Property ChildrenCount() As Integer
        Get
            Return mChildrenCount
        End Get
        Set(ByVal Value As Integer)
            mChildrenCount = Value
        End Set
    End Property

    Public Property Priority1() As Integer
        Get
            Return mPriority1
        End Get
        Set(ByVal Value As Integer)
            mPriority1 = Value
        End Set
    End Property

    Public Property Priority2() As Integer
        Get
            Return mPriority2
        End Get
        Set(ByVal Value As Integer)
            mPriority2 = Value
        End Set
    End Property

    Public Property Priority3() As Integer
        Get
            Return mPriority3
        End Get
        Set(ByVal Value As Integer)
            mPriority3 = Value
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

#Region "New"
    Public Sub New()
        InitObject()
    End Sub
#End Region

#Region "Delegated Mapping Methods"
    ''' <summary>
    ''' Loads mappings from Mapping.ClinicEligiblesItemMapping into FieldValues before resetting the
    ''' fields. Because the constructor calls this, every new item starts with empty IDs, zero
    ''' counts and minimum dates.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.ClinicEligiblesItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mFiscalYearId = ""
        mAgencyId = ""
        mServiceSiteId = ""

        mPregnantWomanCount = 0
        mPostPartumWomanCount = 0
        mInfantCount = 0
        mChildrenCount = 0
        mPriority1 = 0
        mPriority2 = 0
        mPriority3 = 0

        mCreateUserId = ""
        ' A Date cannot hold Nothing, so Date.MinValue is the value a caller sees until a real
        ' date is assigned.
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
    End Sub

    ''' <summary>
    ''' Empty, so this class performs no validation.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

#Region "Public Methods"

#End Region

End Class
