''' <summary>
''' One agency, service site and prescribed item row of the medical prescription report: the
''' infant and women/child counts for a participation month (uspReportGetMedicalPrescriptions).
''' </summary>
Public Class MedicalPrescriptionListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Members "
    ''' <summary>
    ''' Holds one medical prescription report row as plain fields behind read/write properties. The
    ''' constructor runs InitObject, which binds the row's field mappings, loads the inherited field
    ''' value store from them, and then resets every private field to an empty string or zero. A
    ''' caller creates an item and sets its properties one at a time. No property checks or converts
    ''' its input, and Verify adds no rule of its own.
    ''' </summary>
    Private mAgencyId As String
    Private mAgencyName As String
    Private mDescription As String
    Private mInfantCount As Integer
    Private mWomenChildCount As Integer
    ''' <summary>
    ''' ParticipationCYM is an Integer here, but the newly enrolled trimester item keeps a field of
    ''' the same name as a String, so code that moves values between the two must convert them.
    ''' </summary>
    Private mParticipationCYM As Integer
    Private mGranteeId As String
    Private mGranteeName As String
    Private mServiceSiteId As String
    Private mServiceSiteName As String
#End Region

#Region " Public Properties "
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

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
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

    Public Property WomenChildCount() As Integer
        Get
            Return mWomenChildCount
        End Get
        Set(ByVal Value As Integer)
            mWomenChildCount = Value
        End Set
    End Property

    Public Property ParticipationCYM() As Integer
        Get
            Return mParticipationCYM
        End Get
        Set(ByVal Value As Integer)
            mParticipationCYM = Value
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
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Creates a new MedicalPrescriptionListItem.
    ''' </summary>
    Public Sub New()
        ' Calling InitObject here gives a new item the defaults below, so no string field starts
        ' as Nothing.
        InitObject()
    End Sub
#End Region

#Region " Public Overloaded "
    ''' <summary>
    ''' Sets the object's properties to their 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before the next line, because Load is passed FieldMappings
        ' and would otherwise read whatever that property held before.
        FieldMappings = Mapping.MedicalPrescriptionListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Strings start as "" and counts as 0, so a row that is never filled in reports zero
        ' infants and zero women and children rather than failing on Nothing.
        mAgencyId = ""
        mAgencyName = ""
        mDescription = ""
        mInfantCount = 0
        mWomenChildCount = 0
        mParticipationCYM = 0
        mGranteeId = ""
        mGranteeName = ""
        mServiceSiteId = ""
        mServiceSiteName = ""
    End Sub 'InitObject

    ''' <summary>
    ''' Verify has an empty body: calling it changes nothing and raises nothing, so any stored
    ''' value, even a negative count, is kept.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
