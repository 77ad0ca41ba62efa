' Holds one education contact as plain fields behind read/write properties, with no logic of its
' own beyond setup. The constructor calls InitObject, which assigns the inherited fieldMappings
' from EducationContactMapping, passes them to FieldValues.Load, and only then puts every field at
' its empty default. Properties store and return values unchanged and Verify is empty, so nothing
' in this class rejects or adjusts data; any check on dates or codes happens outside it.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Validation
Imports WIC.FoodInstruments.Mapping

''' <summary>
''' One nutrition education contact for a participant, with the method, the type, the
''' certification start it falls under and audit fields.
''' </summary>
Public Class EducationContact
    Inherits BusinessObject


#Region " class variables... exposed as public properties "
    ''' <summary>
    ''' Each string field holds whatever its setter is given; Nothing is accepted and replaces the
    ''' empty-string default set in InitObject.
    ''' </summary>
    Private mStateWicId As String
    ''' <summary>
    ''' DateTime.MinValue is the unset value from InitObject for this and the other date fields, so
    ''' a date explicitly set to MinValue looks the same as one never set.
    ''' </summary>
    Private mContactDate As DateTime
    Private mMethodCode As String
    Private mCertStartDate As DateTime
    Private mTypeCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mWICStatusCode As String

#End Region

    ''' <summary>
    ''' Declared for the contact-date range in days.
    ''' </summary>
    Private Const MaxContactDate As Integer = 365


#Region " public properties "

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property ContactDate() As DateTime
        Get
            Return mContactDate
        End Get
        Set(ByVal Value As DateTime)
            mContactDate = Value
        End Set
    End Property

    Public Property MethodCode() As String
        Get
            Return mMethodCode
        End Get
        Set(ByVal Value As String)
            mMethodCode = Value
        End Set
    End Property

    ''' <summary>
    ''' CertStartDate is stored apart from ContactDate, and nothing here checks that one falls
    ''' before or after the other.
    ''' </summary>
    Public Property CertStartDate() As DateTime
        Get
            Return mCertStartDate
        End Get
        Set(ByVal Value As DateTime)
            mCertStartDate = Value
        End Set
    End Property

    Public Property TypeCode() As String
        Get
            Return mTypeCode
        End Get
        Set(ByVal Value As String)
            mTypeCode = Value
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

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

    Public Property WICStatusCode() As String
        Get
            Return mWICStatusCode
        End Get
        Set(ByVal Value As String)
            mWICStatusCode = Value
        End Set
    End Property

#End Region

#Region " public methods "
    ''' <summary>
    ''' Running InitObject from the constructor means a new instance already has its mappings loaded
    ''' and its fields at their defaults before any property is read.
    ''' </summary>
    Public Sub New()
        Call InitObject()
    End Sub

    ''' <summary>
    ''' Field mappings are loaded before the defaults are set.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' fieldMappings must be assigned first because the next line hands it to FieldValues.Load.
        fieldMappings = EducationContactMapping.GetMappings
        FieldValues.Load(fieldMappings)

        ' Strings start empty and dates start at MinValue until data is mapped in.
        mStateWicId = ""
        mContactDate = DateTime.MinValue
        mMethodCode = ""
        mCertStartDate = DateTime.MinValue
        mTypeCode = ""
        mCreateUserId = ""
        mCreateDate = DateTime.MinValue
        mModifyUserId = ""
        mModifyDate = DateTime.MinValue
        mWICStatusCode = ""
    End Sub
#End Region

#Region " business rules and validations "
    ''' <summary>
    ''' No rules are checked here, so every combination of values passes.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
