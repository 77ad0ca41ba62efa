' Business object for one local municipality row, carrying its own ID plus a LegalMunicipalityId,
' county code, name and audit fields. The constructor calls InitObject, which loads
' LocalMunicipalityMapping into the base field values and blanks each member.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class LocalMunicipality
    Inherits BusinessObject

#Region "Private Member Variables"
    Private mLocalMunicipalityId As String
    ''' <summary>
    ''' Holds a legal municipality ID as a plain string; this class neither loads nor checks the
    ''' matching LegalMunicipality.
    ''' </summary>
    Private mLegalMunicipalityId As String
    Private mCountyCode As String
    Private mName As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region "Public Properties"

    Public Property LocalMunicipalityId() As String
        Get
            Return mLocalMunicipalityId
        End Get
        Set(ByVal Value As String)
            mLocalMunicipalityId = Value
        End Set
    End Property
    Public Property LegalMunicipalityId() As String
        Get
            Return mLegalMunicipalityId
        End Get
        Set(ByVal Value As String)
            mLegalMunicipalityId = Value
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
    ''' Calls InitObject so mappings and defaults are ready before any property is set.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitObject()
    End Sub
#End Region

#Region "Overrides"
    ''' <summary>
    ''' Mappings are assigned before FieldValues.Load since they are what Load receives.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Utilities.Mapping.LocalMunicipalityMapping.GetMappings
        FieldValues.Load(FieldMappings)
        ' Each string field starts as "" and each Date as its default 1/1/0001, so an unsaved
        ' object has no Nothing strings.
        mLocalMunicipalityId = ""
        mLegalMunicipalityId = ""
        mCountyCode = ""
        mName = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    ''' <summary>
    ''' Left empty, so any combination of values passes.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region
End Class
