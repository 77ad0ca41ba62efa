''' <summary>
''' One participant's medical prescription of the prescription expiration report, with its end
''' date, physician and reason (uspReportGetMedicalPrescriptionsRxExpiration).
''' </summary>
Public Class MedicalPrescriptionRxExpirationListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Members "
    ''' <summary>
    ''' Holds one prescription expiration report row as private fields, each exposed by a property
    ''' that stores and returns the value unchanged. Construction runs InitObject, which first
    ''' assigns this row's field mappings and loads the inherited field value store from them, then
    ''' clears every string to "" and both dates to Date.MinValue. Callers fill the row through the
    ''' setters after construction. Verify performs no checks, so the row accepts whatever it is
    ''' given.
    ''' </summary>
    Private mStateWicId As String
    Private mAgencyId As String
    Private mAgencyName As String
    Private mServiceSiteId As String
    Private mServiceSiteName As String
    ''' <summary>
    ''' PrescriptionEndDate and LastDateToUse are separate Date fields, and nothing here keeps one
    ''' at or before the other, so any report that compares them must do it itself.
    ''' </summary>
    Private mPrescriptionEndDate As Date
    Private mParticipantName As String
    Private mDescription As String
    Private mGranteeId As String
    Private mGranteeName As String
    Private mLastDateToUse As Date
    ''' <summary>
    ''' PhysicianName and Reason are free strings with no length or content rule in this class.
    ''' </summary>
    Private mPhysicianName As String
    Private mReason As String
#End Region

#Region " Public Properties "
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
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

    Public Property PrescriptionEndDate() As Date
        Get
            Return mPrescriptionEndDate
        End Get
        Set(ByVal Value As Date)
            mPrescriptionEndDate = Value
        End Set
    End Property

    Public Property ParticipantName() As String
        Get
            Return mParticipantName
        End Get
        Set(ByVal Value As String)
            mParticipantName = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property GranteeId() As String
        Get
            Return mGranteeId
        End Get
        Set(ByVal Value As String)
            mGranteeId = Value
        End Set
    End Property

    Public Property GranteeName() As String
        Get
            Return mGranteeName
        End Get
        Set(ByVal Value As String)
            mGranteeName = Value
        End Set
    End Property

    Public Property LastDateToUse() As Date
        Get
            Return mLastDateToUse
        End Get
        Set(ByVal Value As Date)
            mLastDateToUse = Value
        End Set
    End Property

    Public Property PhysicianName() As String
        Get
            Return mPhysicianName
        End Get
        Set(ByVal Value As String)
            mPhysicianName = Value
        End Set
    End Property

    Public Property Reason() As String
        Get
            Return mReason
        End Get
        Set(ByVal Value As String)
            mReason = Value
        End Set
    End Property
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Creates a new MedicalPrescriptionRxExpirationListItem.
    ''' </summary>
    Public Sub New()
        ' Running InitObject from the constructor means every new item starts from the defaults
        ' set below.
        InitObject()
    End Sub
#End Region

#Region " Public Overloaded "
    ''' <summary>
    ''' Sets the object's properties to their 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' This assignment must come first: Load receives FieldMappings as its argument, so
        ' reversing the two lines would load from the previous mappings.
        FieldMappings = Mapping.MedicalPrescriptionRxExpirationListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mStateWicId = ""
        mAgencyId = ""
        mAgencyName = ""
        mServiceSiteId = ""
        mServiceSiteName = ""
        ' Date.MinValue marks a date that was never set. Because Date is a value type and cannot
        ' be empty, a check for "no end date" must compare against Date.MinValue.
        mPrescriptionEndDate = Date.MinValue
        mParticipantName = ""
        mDescription = ""
        mGranteeId = ""
        mGranteeName = ""
        ' LastDateToUse uses the same Date.MinValue default, so an unfilled row shows the earliest
        ' possible date in both date columns.
        mLastDateToUse = Date.MinValue
        mPhysicianName = ""
        mReason = ""
    End Sub 'InitObject

    ''' <summary>
    ''' Verify is empty, so calling it neither changes the row nor raises an error.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
