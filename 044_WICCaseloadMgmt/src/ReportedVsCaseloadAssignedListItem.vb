' Holds one row comparing a caseload-assigned figure with a reported-participation figure. Rows
' are keyed by county, service site, WIC status and municipality, each as a code and a
' description, plus a status ordering value and a participation period. Both figures are stored
' side by side, and nothing here subtracts or compares them. InitObject binds the row's field
' mappings to FieldValues and sets empty-string and zero defaults, and
' ReportedVsCaseloadAssignedListItems returns these rows by index.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

''' <summary>
''' Business class for the listing of ReportedVsCaseloadAssigned.
''' </summary>
Public Class ReportedVsCaseloadAssignedListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Members "
    ''' <summary>
    ''' Paired with mCountyDesc. The member name CountCode must be used as it stands.
    ''' </summary>
    Private mCountCode As String
    Private mCountyDesc As String
    Private mServiceSiteId As String
    Private mServiceSiteDesc As String
    Private mWicStatusCode As String
    Private mWicStatusDesc As String
    Private mMunicipalityCode As String
    Private mMunicipalityDesc As String
    ''' <summary>
    ''' An integer for ordering rows by WIC status. Nothing in this class reads it, so the order
    ''' comes from whatever sorts by it.
    ''' </summary>
    Private mWicStatusOrder As Integer
    Private mCaseloadAssigned As Integer
    Private mReportedParticipation As Integer
    Private mParticipationCYM As Integer
#End Region

#Region " Public Properties "
    Public Property CountCode() As String
        Get
            Return mCountCode
        End Get
        Set(ByVal Value As String)
            mCountCode = Value
        End Set
    End Property

    Public Property CountyDesc() As String
        Get
            Return mCountyDesc
        End Get
        Set(ByVal Value As String)
            mCountyDesc = Value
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

    Public Property ServiceSiteDesc() As String
        Get
            Return mServiceSiteDesc
        End Get
        Set(ByVal Value As String)
            mServiceSiteDesc = Value
        End Set
    End Property

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property

    Public Property WicStatusDesc() As String
        Get
            Return mWicStatusDesc
        End Get
        Set(ByVal Value As String)
            mWicStatusDesc = Value
        End Set
    End Property

    Public Property MunicipalityCode() As String
        Get
            Return mMunicipalityCode
        End Get
        Set(ByVal Value As String)
            mMunicipalityCode = Value
        End Set
    End Property

    Public Property MunicipalityDesc() As String
        Get
            Return mMunicipalityDesc
        End Get
        Set(ByVal Value As String)
            mMunicipalityDesc = Value
        End Set
    End Property

    Public Property WicStatusOrder() As Integer
        Get
            Return mWicStatusOrder
        End Get
        Set(ByVal Value As Integer)
            mWicStatusOrder = Value
        End Set
    End Property

    Public Property CaseloadAssigned() As Integer
        Get
            Return mCaseloadAssigned
        End Get
        Set(ByVal Value As Integer)
            mCaseloadAssigned = Value
        End Set
    End Property

    Public Property ReportedParticipation() As Integer
        Get
            Return mReportedParticipation
        End Get
        Set(ByVal Value As Integer)
            mReportedParticipation = Value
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


#End Region

#Region " Constructors "
    ''' <summary>
    ''' Creates a new ReportedVsCaseloadAssignedList.
    ''' </summary>
    Public Sub New()
        ' MyBase.InitObject runs the base implementation, not the override below. This line
        ' therefore does not run the mapping load or the String.Empty defaults, and the string
        ' fields hold Nothing until the override runs.
        MyBase.InitObject()
    End Sub
#End Region

#Region " Public Overloaded "
    ''' <summary>
    ''' Sets the object's properties to their 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Mappings are assigned first because FieldValues.Load takes them to build the field
        ' values.
        FieldMappings = Mapping.ReportedVsCaseloadAssignedListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' String.Empty is the same value as the "" literal the other list items use, so these
        ' fields behave the same way.
        mCountCode = String.Empty
        mCountyDesc = String.Empty
        mServiceSiteId = String.Empty
        mServiceSiteDesc = String.Empty
        mWicStatusCode = String.Empty
        mWicStatusDesc = String.Empty
        mMunicipalityCode = String.Empty
        mMunicipalityDesc = String.Empty

        mWicStatusOrder = 0
        mCaseloadAssigned = 0
        mReportedParticipation = 0
        mParticipationCYM = 0


    End Sub 'InitObject

    ''' <summary>
    ''' Empty, so every value passes, including a reported figure above the caseload assigned.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
