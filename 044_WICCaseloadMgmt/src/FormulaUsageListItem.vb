' Holds one row of a formula usage listing. It records the agency, service site and WIC status the
' row belongs to, and a food instrument type with its issued and redeemed counts and redeemed
' amount. It also carries a person's name and address, a status description, a distribution ID and
' two dates. The constructor runs InitObject, which attaches the mappings from
' Mapping.FormulaUsageListItemMapping and loads FieldValues from them. It then sets every field
' except ResultDate to an empty string or zero. Properties are plain get/set pairs with no
' validation, and FormulaUsageListItems returns entries already cast to this type.
Imports WIC.CaseloadMgmt.UtilityManager

Public Class FormulaUsageListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' Codes and names are stored as Strings. WicStatusCode is kept apart from WicStatusDesc below,
    ''' so changing one does not change the other.
    ''' </summary>
    Dim mAgencyId, mAgencyName, mServiceSiteId, mServiceSiteName, mWicStatusCode, _
                mFoodInstrumentType As String
    ''' <summary>
    ''' These are whole-number counts for the food instrument type; only the redeemed amount uses
    ''' Decimal.
    ''' </summary>
    Dim mFITypeNumIssued, mFITypeRedeemed As Integer
    ''' <summary>
    ''' Decimal keeps fractional amounts exact: adding 0.10 three times gives exactly 0.30, which
    ''' Double would not.
    ''' </summary>
    Dim mFIAmountRedeemed As Decimal
    Dim mParticipantIssued As Integer
    ''' <summary>
    ''' These are name and address fields. StateCode and ZipCode are Strings, so a value beginning
    ''' with 0 keeps that zero.
    ''' </summary>
    Dim mFormulaDescription, mFirstName, mLastName, mMiddleInitial, mAddress, mCity, mStateCode, mZipCode As String
    Dim mWicStatusDesc As String
    Dim mDistributionId As Integer
    ''' <summary>
    ''' ParticipationDate is text while ResultDate is a DateTime, so only ResultDate can be compared
    ''' or sorted as a date without parsing.
    ''' </summary>
    Dim mParticipationDate As String
    ''' <summary>
    ''' InitObject does not assign this field, so a new item holds DateTime's default,
    ''' DateTime.MinValue (1/1/0001 midnight), until a value is set.
    ''' </summary>
    Dim mResultDate As DateTime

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
    Public Property FoodInstrumentType() As String
        Get
            Return mFoodInstrumentType
        End Get
        Set(ByVal Value As String)
            mFoodInstrumentType = Value
        End Set
    End Property
    Public Property FITypeNumIssued() As Integer
        Get
            Return mFITypeNumIssued
        End Get
        Set(ByVal Value As Integer)
            mFITypeNumIssued = Value
        End Set
    End Property
    Public Property FITypeRedeemed() As Integer
        Get
            Return mFITypeRedeemed
        End Get
        Set(ByVal Value As Integer)
            mFITypeRedeemed = Value
        End Set
    End Property
    Public Property FIAmountRedeemed() As Decimal
        Get
            Return mFIAmountRedeemed
        End Get
        Set(ByVal Value As Decimal)
            mFIAmountRedeemed = Value
        End Set
    End Property
    Public Property ParticipantIssued() As Integer
        Get
            Return mParticipantIssued
        End Get
        Set(ByVal Value As Integer)
            mParticipantIssued = Value
        End Set
    End Property
    Public Property FormulaDescription() As String
        Get
            Return mFormulaDescription
        End Get
        Set(ByVal Value As String)
            mFormulaDescription = Value
        End Set
    End Property
    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property
    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property
    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value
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
    Public Property WicStatusDesc() As String
        Get
            Return mWicStatusDesc
        End Get
        Set(ByVal Value As String)
            mWicStatusDesc = Value
        End Set
    End Property
    Public Property DistributionId() As Integer
        Get
            Return mDistributionId
        End Get
        Set(ByVal Value As Integer)
            mDistributionId = Value
        End Set
    End Property
    Public Property ParticipationDate() As String
        Get
            Return mParticipationDate
        End Get
        Set(ByVal Value As String)
            mParticipationDate = Value
        End Set
    End Property
    Public Property ResultDate() As DateTime
        Get
            Return mResultDate
        End Get
        Set(ByVal Value As DateTime)
            mResultDate = Value
        End Set
    End Property
#End Region

#Region " Constructors "

    ''' <summary>
    ''' Calls InitObject directly, so construction attaches the mappings and resets the fields
    ''' before the object is returned.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region " Class Method Declarations "

    Protected Overrides Sub InitObject()
        ' This must come before FieldValues.Load, which reads Me.FieldMappings.
        Me.FieldMappings = Mapping.FormulaUsageListItemMapping.GetMappings

        FieldValues.Load(Me.FieldMappings)
        ' The backing fields are reset after the load. The 0 given to mFIAmountRedeemed converts
        ' implicitly to Decimal zero.
        mAgencyId = ""
        mAgencyName = ""
        mServiceSiteId = ""
        mServiceSiteName = ""
        mWicStatusCode = ""
        mFoodInstrumentType = ""
        mFITypeNumIssued = 0
        mFITypeRedeemed = 0
        mFIAmountRedeemed = 0
        mParticipantIssued = 0
        mFormulaDescription = ""
        mFirstName = ""
        mLastName = ""
        mMiddleInitial = ""
        mAddress = ""
        mCity = ""
        mStateCode = ""
        mZipCode = ""
        mWicStatusDesc = ""
        mDistributionId = 0
        mParticipationDate = ""

    End Sub

#End Region

#Region " Public Methods "

    'implements the abstract method of the base definition
    Public Overrides Sub Verify()
    End Sub
#End Region


End Class

Public Class FormulaUsageListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Public Methods "

    Public Overloads ReadOnly Property Item(ByVal index As Integer) As FormulaUsageListItem
        Get
            ' CType throws InvalidCastException if the stored entry is not a FormulaUsageListItem.
            Return CType(MyBase.Item(index), FormulaUsageListItem)
        End Get
    End Property

#End Region

End Class
