' Holds one link between an organization and an agency, plus audit fields. InitObject loads the
' OrganizationAgencyMapping mappings into the base FieldValues and then resets all six fields, and
' each property stores and returns its value unchanged.
Imports DRALENIA.BPDS

''' <summary>
''' Links one organization, by Integer OrganizationId, to one agency, by string AgencyId, with
''' create and modify audit fields.
''' </summary>
Public Class OrganizationAgency
    Inherits BusinessObject

    ''' <summary>
    ''' The two keys differ in type: OrganizationId is an Integer matching
    ''' Organization.OrganizationId, while AgencyId is a String like AgencyId in OnSiteListItem.
    ''' </summary>
    Private mOrganizationId As Integer
    Private mAgencyId As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    ''' <summary>
    ''' Nothing here checks that OrganizationId names an existing Organization or that the pair is
    ''' unique, so duplicate links can be held.
    ''' </summary>
    Public Property OrganizationId() As Integer
        Get
            Return mOrganizationId
        End Get
        Set(ByVal value As Integer)
            mOrganizationId = value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As DateTime)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As DateTime)
            mModifyDate = value
        End Set
    End Property


    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()

        ' FieldMappings must be assigned before FieldValues.Load, which receives them.
        FieldMappings = Mapping.OrganizationAgencyMapping.GetMappings
        MyBase.FieldValues.Load(FieldMappings)

        ' OrganizationId reads 0 and AgencyId "" until assigned. Both audit dates start at
        ' DateTime.MinValue.
        mOrganizationId = 0
        mAgencyId = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = Nothing
        mModifyUserId = String.Empty
        mModifyDate = Nothing

    End Sub

    ''' <summary>
    ''' Verify checks nothing, so a link with OrganizationId 0 and an empty AgencyId passes it.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class
