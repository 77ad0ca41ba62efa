' Holds one outreach agency record in memory: keys, organization and contact names, a single
' address and telephone line, state and county codes, and create/modify audit values. Each value
' sits in a backing field behind a read/write property that stores whatever it is given. The
' constructor runs InitObject, which takes the field mappings from OutreachAgencyMapping, loads
' FieldValues from them, and resets the backing fields to empty strings, zero or the default date.
' OutreachAgencies returns these objects by index.
Imports DRALENIA.BPDS.Base
Imports WIC.Common
Public Class OutreachAgency
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Private Variables"

    Protected mOutreachAgencyId As Integer
    Protected mAgencyId As String
    Protected mOrganizationName As String
    Protected mContactName As String
    Protected mAddress As String
    Protected mCity As String
    Private mStateCode As String
    Protected mZipCode As String
    Protected mTelephone As String
    Private mCountyCode As String
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    ''' <summary>
    ''' Display text for the county, held apart from mCountyCode; nothing in this class keeps the
    ''' two in step.
    ''' </summary>
    Private mCounty As String
    ''' <summary>
    ''' Set only through AgencyName; InitObject does not touch it, so on a new object it stays
    ''' Nothing rather than an empty string.
    ''' </summary>
    Private mAgencyName As String

#End Region

#Region "Constants"

    ''' <summary>
    ''' Digit masks in which each # is one digit: the telephone mask holds 3 + 3 + 4 = 10
    ''' placeholders and the ZIP mask 5 + 4 = 9.
    ''' </summary>
    Private Const TelephoneFormat As String = "(###) ### - ####"
    Private Const ZipFormat As String = "##### - ####"

#End Region

#Region "Public Properties"

    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal value As String)
            mAgencyName = value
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
    ''' <summary>
    ''' Numeric key kept separately from the string AgencyId; it reads 0 after InitObject.
    ''' </summary>
    Public Property OutreachAgencyId() As Integer
        Get
            Return mOutreachAgencyId
        End Get
        Set(ByVal Value As Integer)
            mOutreachAgencyId = Value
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

    Public Property Address() As String
        Get
            Return mAddress
        End Get
        Set(ByVal Value As String)
            mAddress = Value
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

    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal Value As String)
            mTelephone = Value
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

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    ''' <summary>
    ''' Reads DateTime.MinValue until assigned, because InitObject sets the field to Nothing, which
    ''' is the DateTime default.
    ''' </summary>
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

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Running InitObject here means every new instance has its field mappings loaded and its
    ''' strings blanked before any property is set.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region "Protected and Public Methods"

    ''' <summary>
    ''' FieldMappings is assigned before FieldValues.Load, since the load works from those mappings;
    ''' the backing fields are then reset so strings read as empty, the id as 0 and dates as
    ''' DateTime.MinValue.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.Utilities.Mapping.OutreachAgencyMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mOutreachAgencyId = 0
        mAgencyId = ""
        mOrganizationName = ""
        mContactName = ""
        mAddress = ""
        mCity = ""
        mStateCode = ""
        mZipCode = ""
        mTelephone = ""
        mCountyCode = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mUpdateRecordCode = ""
        mCounty = ""
    End Sub

    ''' <summary>
    ''' Overrides the base Verify with an empty body, so calling it adds no checks on these values.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
