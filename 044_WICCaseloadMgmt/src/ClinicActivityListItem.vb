''' <summary>
''' Holds one row of clinic activity for a service site: agency and site identity plus integer
''' counts for food benefits, certifications, education, terminations, participation and transfers.
''' Every value sits in a private field behind a plain property, and InitObject, which the
''' constructor calls, resets all of them.
''' </summary>
Public Class ClinicActivityListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Private Variables"
    Private mAgencyId As String
    Private mAgencyName As String
    Private mServiceSiteId As String
    Private mServiceSiteName As String
    ''' <summary>
    ''' The counts are plain integers whose setters do no range check, so any value, including a
    ''' negative one, is stored as given.
    ''' </summary>
    Private mFoodBenefitCnt As Integer
    Private mNewCertCnt As Integer
    Private mSubCertCnt As Integer
    Private mEducationCnt As Integer
    Private mTerminationCnt As Integer
    Private mActualParticipationCnt As Integer
    Private mTransferInCnt As Integer
    Private mTransferOutCnt As Integer
    ''' <summary>
    ''' Integer period key that, like every field here, starts at 0 after InitObject.
    ''' </summary>
    Private mCYM As Integer
#End Region

#Region "Properties"
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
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

    Public Property ServiceSiteName() As String
        Get
            Return mServiceSiteName
        End Get
        Set(ByVal Value As String)
            mServiceSiteName = Value
        End Set
    End Property

    Public Property FoodBenefitCnt() As Integer
        Get
            Return mFoodBenefitCnt
        End Get
        Set(ByVal Value As Integer)
            mFoodBenefitCnt = Value
        End Set
    End Property

    Public Property NewCertCnt() As Integer
        Get
            Return mNewCertCnt
        End Get
        Set(ByVal Value As Integer)
            mNewCertCnt = Value
        End Set
    End Property

    Public Property SubCertCnt() As Integer
        Get
            Return mSubCertCnt
        End Get
        Set(ByVal Value As Integer)
            mSubCertCnt = Value
        End Set
    End Property

    Public Property EducationCnt() As Integer
        Get
            Return mEducationCnt
        End Get
        Set(ByVal Value As Integer)
            mEducationCnt = Value
        End Set
    End Property

    Public Property TerminationCnt() As Integer
        Get
            Return mTerminationCnt
        End Get
        Set(ByVal Value As Integer)
            mTerminationCnt = Value
        End Set
    End Property

    Public Property ActualParticipationCnt() As Integer
        Get
            Return mActualParticipationCnt
        End Get
        Set(ByVal Value As Integer)
            mActualParticipationCnt = Value
        End Set
    End Property

    Public Property TransferInCnt() As Integer
        Get
            Return mTransferInCnt
        End Get
        Set(ByVal Value As Integer)
            mTransferInCnt = Value
        End Set
    End Property

    Public Property TransferOutCnt() As Integer
        Get
            Return mTransferOutCnt
        End Get
        Set(ByVal Value As Integer)
            mTransferOutCnt = Value
        End Set
    End Property

    Public Property CYM() As Integer
        Get
            Return mCYM
        End Get
        Set(ByVal Value As Integer)
            mCYM = Value
        End Set
    End Property
#End Region

#Region "New"
    ''' <summary>
    ''' The constructor does nothing but call InitObject, so the mappings are in place as soon as
    ''' the object exists.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub
#End Region

#Region "Delegated Mapping Methods"
    ''' <summary>
    ''' Loads the field mappings from Mapping.ClinicActivityListItemMapping and primes FieldValues
    ''' with them, then resets each backing field. A new item therefore has empty strings and zero
    ''' counts rather than Nothing.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.ClinicActivityListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mAgencyId = ""
        mAgencyName = ""
        mServiceSiteId = ""
        mServiceSiteName = ""
        mFoodBenefitCnt = 0
        mNewCertCnt = 0
        mSubCertCnt = 0
        mEducationCnt = 0
        mTerminationCnt = 0
        mActualParticipationCnt = 0
        mTransferInCnt = 0
        mTransferOutCnt = 0
        mCYM = 0
    End Sub

    ''' <summary>
    ''' Left empty, so this class adds no validation of its own.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
