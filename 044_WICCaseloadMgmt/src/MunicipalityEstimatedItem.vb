''' <summary>
''' One legal municipality's estimated eligibles balance and affirmative action score for a fiscal
''' year, with audit fields (LEGALMUNICIPALITYESTIMATED).
''' </summary>
Public Class MunicipalityEstimatedItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Members "
    ''' <summary>
    ''' Holds one fiscal-year row for a legal municipality as private fields behind pass-through
    ''' properties, including create and modify audit fields. The constructor runs InitObject, which
    ''' assigns this row's field mappings, loads the inherited field value store from them, and then
    ''' clears strings to "", numbers to zero and dates to Date.MinValue. Values are set afterwards
    ''' through the unchecked setters, and Verify adds no validation.
    ''' </summary>
    Private mFiscalYearId As String
    Private mLegalMunicipalityCode As String
    ''' <summary>
    ''' The balance is an Integer, so it holds whole numbers only.
    ''' </summary>
    Private mEstimatedEligiblesBalanceAmount As Integer
    ''' <summary>
    ''' A Decimal keeps a fractional score exact. For example, 0.1 + 0.2 stays exactly 0.3, which a
    ''' binary floating type would not guarantee.
    ''' </summary>
    Private mAffirmativeActionScore As Decimal
    ''' <summary>
    ''' Nothing in this class fills the audit fields beyond their defaults, so the code that saves
    ''' the item has to set them.
    ''' </summary>
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region " Public Properties "
    Public Property FiscalYearId() As String
        Get
            Return mFiscalYearId
        End Get
        Set(ByVal Value As String)
            mFiscalYearId = Value
        End Set
    End Property

    Public Property LegalMunicipalityCode() As String
        Get
            Return mLegalMunicipalityCode
        End Get
        Set(ByVal Value As String)
            mLegalMunicipalityCode = Value
        End Set
    End Property

    Public Property EstimatedEligiblesBalanceAmount() As Integer
        Get
            Return mEstimatedEligiblesBalanceAmount
        End Get
        Set(ByVal Value As Integer)
            mEstimatedEligiblesBalanceAmount = Value
        End Set
    End Property

    Public Property AffirmativeActionScore() As Decimal
        Get
            Return mAffirmativeActionScore
        End Get
        Set(ByVal Value As Decimal)
            mAffirmativeActionScore = Value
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

#Region " Constructors "
    ''' <summary>
    ''' Creates a new MunicipalityEstimatedItem.
    ''' </summary>
    Public Sub New()
        ' InitObject supplies every field's starting value, including the audit dates.
        InitObject()
    End Sub
#End Region

#Region " Public Overloaded "
    ''' <summary>
    ''' Sets the object's properties to their 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' This assignment precedes Load because Load is passed FieldMappings and would otherwise
        ' read the previous mappings.
        FieldMappings = Mapping.MunicipalityEstimatedItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mFiscalYearId = ""
        mLegalMunicipalityCode = ""
        mEstimatedEligiblesBalanceAmount = 0
        mAffirmativeActionScore = 0D
        mCreateUserId = ""
        ' Both audit dates start at Date.MinValue, which a caller can test for to detect a row
        ' never stamped.
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
    End Sub 'InitObject

    ''' <summary>
    ''' Verify has no body, so any balance or score, including a negative one, passes.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
