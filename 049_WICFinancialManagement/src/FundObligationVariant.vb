' Business object for the redemption, caseload and inflation variant values of one statement in a
' given accounting year and period, with create and modify audit fields. The constructor runs
' InitObject, which loads the field mappings into FieldValues and then resets every field: numbers
' and decimals to 0, user names to empty strings, and dates to Date.MinValue. Verify is empty, so
' this class adds no validation of its own.
Imports DRALENIA.BPDS
Imports WIC.Common

Public Class FundObligationVariant:Inherits BusinessObject

#Region "Private Constant"

#End Region

#Region "Private Data Member"
Private mStatementId As Integer
Private mAccountingYear As Integer
Private mAccountingPeriodValue As Integer
Private mRedemptionVariantValue As Decimal
Private mCaseLoadVariantValue As Decimal
Private mInflationVariantValue As Decimal
Private mCreateUser As String
Private mCreateDate As Date
Private mModifyUser As String
Private mModifyDate As Date

#End Region

#Region "Public Property"
Public Property StatementId() As Integer
Get
Return mStatementId
End Get
Set(Value as Integer)
mStatementId = Value
End Set
End Property
        
Public Property AccountingYear() As Integer
Get
Return mAccountingYear
End Get
Set(Value as Integer)
mAccountingYear = Value
End Set
End Property
        
Public Property AccountingPeriodValue() As Integer
Get
Return mAccountingPeriodValue
End Get
Set(Value as Integer)
mAccountingPeriodValue = Value
End Set
End Property
        
Public Property RedemptionVariantValue() As Decimal
Get
Return mRedemptionVariantValue
End Get
Set(Value as Decimal)
mRedemptionVariantValue = Value
End Set
End Property
        
Public Property CaseLoadVariantValue() As Decimal
Get
Return mCaseLoadVariantValue
End Get
Set(Value as Decimal)
mCaseLoadVariantValue = Value
End Set
End Property
        
Public Property InflationVariantValue() As Decimal
Get
Return mInflationVariantValue
End Get
Set(Value as Decimal)
mInflationVariantValue = Value
End Set
End Property
        
Public Property CreateUser() As String
Get
Return mCreateUser
End Get
Set(Value as string)
mCreateUser = Value
End Set
End Property
        
Public Property CreateDate() As Date
Get
Return mCreateDate
End Get
Set(Value as date)
mCreateDate = Value
End Set
End Property
        
Public Property ModifyUser() As String
Get
Return mModifyUser
End Get
Set(Value as string)
mModifyUser = Value
End Set
End Property
        
Public Property ModifyDate() As Date
Get
Return mModifyDate
End Get
Set(Value as date)
mModifyDate = Value
End Set
End Property
#End Region

#Region "Constructor"

Public   Sub   New()
MyBase.New()
InitObject()
End Sub

#End Region

#Region "BusinessObject Overrides Methods"

''' <summary>
''' Mappings are loaded before the reset, so the private fields always start from these defaults. A
''' CreateDate or ModifyDate still equal to Date.MinValue therefore means the value was never
''' assigned after construction.
''' </summary>
Protected   Overrides   Sub   InitObject()
FieldMappings   =   WIC.FinancialManagement.Mapping.FundObligationVariantMapping.GetMappings()
    FieldValues.Load(FieldMappings)
mStatementId   =	0
mAccountingYear   =	0
mAccountingPeriodValue   =	0
mRedemptionVariantValue   =	0
mCaseLoadVariantValue   =	0
mInflationVariantValue   =	0
mCreateUser   =	""
mCreateDate   =	Date.MinValue
mModifyUser   =	""
mModifyDate   =	Date.MinValue
End Sub


''' <summary>
''' Verify neither adds nor clears rules, so BrokenRules keeps whatever it held before the call.
''' </summary>
Public Overrides   Sub   Verify()

End Sub
#End   Region
    
End Class
