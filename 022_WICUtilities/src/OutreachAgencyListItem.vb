' Holds one outreach agency as a list row: agency and county codes and names, organization and
' contact, two address lines, city, state, ZIP, two telephone lines and the creating user. Each
' value sits behind a read/write property that stores whatever it is given. The constructor runs
' InitObject, which loads field mappings from OutreachAgencyListItemMapping into FieldValues and
' then sets every backing field to an empty string. OutreachAgencyListItems returns these rows by
' index.
Imports DRALENIA.BPDS.Base
Imports WIC.Common
Public Class OutreachAgencyListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Private Variables"

    Protected mAgencyId As String
    Private mAgencyName As String
    Private mCountyCode As String
    ''' <summary>
    ''' Display name of the county, separate from mCountyCode; nothing here derives one from the
    ''' other.
    ''' </summary>
    Private mCounty As String
    Protected mOrganizationName As String
    Protected mContactName As String
    ''' <summary>
    ''' Two address lines, where OutreachAgency keeps a single Address value.
    ''' </summary>
    Protected mAddress1 As String
    Protected mAddress2 As String
    Protected mCity As String
    Private mStateCode As String
    Protected mZipCode As String
    ''' <summary>
    ''' Both telephone values are stored exactly as set; neither property applies TelephoneFormat.
    ''' </summary>
    Protected mTelephone1 As String
    Protected mTelephone2 As String
    Private mCreateUserId As String

#End Region

#Region "Constants"

    ''' <summary>
    ''' Digit masks: the telephone mask has 3 + 3 + 4 = 10 placeholders and the ZIP mask 5 + 4 = 9.
    ''' </summary>
    Private Const TelephoneFormat As String = "(###) ### - ####"
    Private Const ZipFormat As String = "##### - ####"

#End Region

#Region "Public Properties"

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
        Set(ByVal value As String)
            mAgencyName = value
        End Set
    End Property

    Public Property CountyCode() As String
        Get
            Return mCountyCode
        End Get
        Set(ByVal Value As String)
            mCountyCode = Value
        End Set
    End Property

    Public Property County() As String
        Get
            Return mCounty
        End Get
        Set(ByVal value As String)
            mCounty = value
        End Set
    End Property

    Public Property OrganizationName() As String
        Get
            Return mOrganizationName
        End Get
        Set(ByVal Value As String)
            mOrganizationName = Value
        End Set
    End Property

    Public Property ContactName() As String
        Get
            Return mContactName
        End Get
        Set(ByVal Value As String)
            mContactName = Value
        End Set
    End Property

    Public Property Address1() As String
        Get
            Return mAddress1
        End Get
        Set(ByVal Value As String)
            mAddress1 = Value
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return mAddress2
        End Get
        Set(ByVal Value As String)
            mAddress2 = Value
        End Set
    End Property

    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal Value As String)
            mCity = Value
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

    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get
        Set(ByVal Value As String)
            mZipCode = Value
        End Set
    End Property

    Public Property Telephone1() As String
        Get
            Return mTelephone1
        End Get
        Set(ByVal Value As String)
            mTelephone1 = Value
        End Set
    End Property

    Public Property Telephone2() As String
        Get
            Return mTelephone2
        End Get
        Set(ByVal Value As String)
            mTelephone2 = Value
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

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Calls InitObject so a new row starts with its mappings loaded and no Nothing strings.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region "Protected and Public Methods"

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load reads it; all fourteen string fields
    ''' are then blanked.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.Utilities.Mapping.OutreachAgencyListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mAgencyId = ""
        mAgencyName = ""
        mCountyCode = ""
        mCounty = ""
        mOrganizationName = ""
        mContactName = ""
        mAddress1 = ""
        mAddress2 = ""
        mCity = ""
        mStateCode = ""
        mZipCode = ""
        mTelephone1 = ""
        mTelephone2 = ""
        mCreateUserId = ""
    End Sub

    ''' <summary>
    ''' Empty override of the base Verify, so no value is rejected when it is called.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
