' Holds one address record as a business object: two street lines, city, state code, ZIP code,
' municipality and county identifiers, and who created and last changed the record and when. Each
' property reads and writes its own private field with no checks or conversion. The InitObject
' override attaches the field mappings from AddressMapping, loads them into FieldValues, then
' gives every field an empty or zero default, and Verify accepts any values.
Namespace WIC.Common
Public Class Address
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Member Variables "
    ''' <summary>
    ''' Stays 0 after InitObject until a caller assigns an ID, and nothing in this class keeps it in
    ''' step with AddressCrossRef.AddressID.
    ''' </summary>
    Private mAddressID As Integer
    Private mAddress1 As String
    Private mAddress2 As String
    Private mCity As String
    Private mStateCd As String
    Private mZIPCode As String
    Private mLegalMunicipalityID As String
    Private mCountyCd As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region " Properties "
    Public Property AddressID() As Integer
        Get
            Return mAddressID
        End Get
        Set(ByVal Value As Integer)
            mAddressID = Value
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
    Public Property StateCd() As String
        Get
            Return mStateCd
        End Get
        Set(ByVal Value As String)
            mStateCd = Value
        End Set
    End Property
    Public Property ZIPCode() As String
        Get
            Return mZIPCode
        End Get
        Set(ByVal Value As String)
            mZIPCode = Value
        End Set
    End Property
    Public Property LegalMunicipalityID() As String
        Get
            Return mLegalMunicipalityID
        End Get
        Set(ByVal Value As String)
            mLegalMunicipalityID = Value
        End Set
    End Property
    Public Property CountyCd() As String
        Get
            Return mCountyCd
        End Get
        Set(ByVal Value As String)
            mCountyCd = Value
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

#Region " DRALENIA.BPDS.BusinessObject Overrides "
    Protected Overrides Sub InitObject()
        ' The mappings must be set first, because the next line passes this same FieldMappings
        ' value to FieldValues.Load.
        FieldMappings = WIC.Common.Mapping.AddressMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mAddressID = 0
        ' String fields get empty strings rather than Nothing, so reading a text property right
        ' after initialization yields "" instead of a null reference.
        mAddress1 = ""
        mAddress2 = ""
        mCity = ""
        mStateCd = ""
        mZIPCode = ""
        mLegalMunicipalityID = ""
        mCountyCd = ""
        mCreateUserId = ""
        ' Assigning Nothing to a Date gives its default value, Date.MinValue, so an unset
        ' CreateDate or ModifyDate reads as that minimum rather than as no value.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub
    ''' <summary>
    ''' Empty override, so any combination of values passes, including a blank state or ZIP code.
    ''' </summary>
    Public Overrides Sub Verify()
        'No verification at this time
    End Sub
#End Region

End Class
End Namespace
