' Holds one row comparing caseload assigned with actual enrollment. A row is keyed by county,
' service site, WIC status and municipality codes, each with a description, and carries integer
' counts. The constructor runs InitObject, which loads the field mappings from
' ActualEnrollmentVsCaseloadAssignedListItemMapping into FieldValues and then resets every backing
' field. ActualEnrollmentVsCaseloadAssignedListItems is the typed collection for these items.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.CaseloadMgmt.Mapping

Public Class ActualEnrollmentVsCaseloadAssignedListItem
    Inherits BusinessObject

#Region " Fields "
    Dim mCountCode As String
    Dim mCountyDesc As String
    Dim mServiceSiteId As String
    Dim mServiceSiteName As String
    Dim mWicStatusCode As String
    Dim mWicStatusDesc As String
    Dim mMunicipalityCode As String
    Dim mMunicipalityDesc As String
    ''' <summary>
    ''' WicStatusOrder is an integer kept beside the status code and description, and starts at 0
    ''' like the counts.
    ''' </summary>
    Dim mWicStatusOrder As Integer
    Dim mCaseloadAssigned As Integer
    Dim mActualEnrolled As Integer

    ''' <summary>
    ''' ParticipationCYM is held as an Integer rather than a string, and InitObject resets it to 0
    ''' along with the other counts.
    ''' </summary>
    Dim mParticipationCYM As Integer

#End Region

#Region " Properties "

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

    Public Property ServiceSiteName() As String
        Get
            Return mServiceSiteName
        End Get
        Set(ByVal Value As String)
            mServiceSiteName = Value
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

    Public Property ActualEnrolled() As Integer
        Get
            Return mActualEnrolled
        End Get
        Set(ByVal Value As Integer)
            mActualEnrolled = Value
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

#Region " Construction "

    ''' <summary>
    ''' Running the InitObject override here means a new item already has its mappings loaded and
    ''' holds empty strings rather than Nothing before any caller sets a property.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region " Public Methods "

    Protected Overrides Sub InitObject()
        ' FieldMappings has to be assigned before FieldValues.Load, because Load takes it as its
        ' argument. Swapping the two lines would load whatever FieldMappings held before.
        FieldMappings = ActualEnrollmentVsCaseloadAssignedListItemMapping.GetMappings
        FieldValues.Load(FieldMappings)

        ' Strings start as String.Empty and counts as 0, so a row that is never filled reads as
        ' blank text and zero counts, never Nothing.
        mCountCode = String.Empty
        mCountyDesc = String.Empty
        mServiceSiteId = String.Empty
        mServiceSiteName = String.Empty
        mWicStatusCode = String.Empty
        mWicStatusDesc = String.Empty
        mMunicipalityCode = String.Empty
        mMunicipalityDesc = String.Empty
        mWicStatusOrder = 0
        mCaseloadAssigned = 0
        mActualEnrolled = 0
        mParticipationCYM = 0
    End Sub

    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
