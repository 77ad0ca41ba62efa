' One row of a vendor violation report, holding a criterion and its value, vendor and stamp
' identity, trade name, classification, violation type and date, the event or activity, the fine
' and the sanction points. The constructor calls InitObject, which attaches the mappings from
' VendorViolationReportItemMapping and loads the base FieldValues from them. InitObject then
' resets every field to an empty string, zero or Date.MinValue. The properties are plain fields
' with no checks.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Base

Public Class VendorViolationReportItem
    Inherits BusinessObject

    Private mCriterion As String
    Private mCriterionValue As String
    Private mVendorID As String
    Private mStampNumber As String
    Private mTradeName As String
    Private mClassification As String
    Private mViolationTypeCode As String
    Private mOccurredDate As DateTime
    Private mEventActivity As String
    ''' <summary>
    ''' The fine is held as a Decimal and reset with the literal 0D, so no floating-point rounding
    ''' enters fine amounts.
    ''' </summary>
    Private mFineAssessed As Decimal
    ''' <summary>
    ''' The sanction points are a plain Integer with no range check and are zero after InitObject.
    ''' </summary>
    Private mSanctionPoints As Integer

    Public Property Criterion() As String
        Get
            Return mCriterion
        End Get
        Set(ByVal Value As String)
            mCriterion = Value
        End Set
    End Property

    Public Property CriterionValue() As String
        Get
            Return mCriterionValue
        End Get
        Set(ByVal Value As String)
            mCriterionValue = Value
        End Set
    End Property

    Public Property VendorID() As String
        Get
            Return mVendorID
        End Get
        Set(ByVal Value As String)
            mVendorID = Value
        End Set
    End Property

    Public Property StampNumber() As String
        Get
            Return mStampNumber
        End Get
        Set(ByVal Value As String)
            mStampNumber = Value
        End Set
    End Property

    Public Property TradeName() As String
        Get
            Return mTradeName
        End Get
        Set(ByVal Value As String)
            mTradeName = Value
        End Set
    End Property

    Public Property Classification() As String
        Get
            Return mClassification
        End Get
        Set(ByVal Value As String)
            mClassification = Value
        End Set
    End Property

    Public Property ViolationTypeCode() As String
        Get
            Return mViolationTypeCode
        End Get
        Set(ByVal Value As String)
            mViolationTypeCode = Value
        End Set
    End Property

    Public Property OccurredDate() As DateTime
        Get
            Return mOccurredDate
        End Get
        Set(ByVal Value As DateTime)
            mOccurredDate = Value
        End Set
    End Property

    Public Property EventActivity() As String
        Get
            Return mEventActivity
        End Get
        Set(ByVal Value As String)
            mEventActivity = Value
        End Set
    End Property

    Public Property FineAssessed() As Decimal
        Get
            Return mFineAssessed
        End Get
        Set(ByVal Value As Decimal)
            mFineAssessed = Value
        End Set
    End Property

    Public Property SanctionPoints() As Integer
        Get
            Return mSanctionPoints
        End Get
        Set(ByVal Value As Integer)
            mSanctionPoints = Value
        End Set
    End Property

    Public Sub New()
        ' The constructor calls InitObject, so the mappings and field defaults exist as soon as
        ' the object is built.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()

        ' The mappings are set first because FieldValues.Load reads them from
        ' MyBase.FieldMappings.
        MyBase.FieldMappings = VendorViolationReportItemMapping.GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        mCriterion = ""
        mCriterionValue = ""
        mVendorID = ""
        mStampNumber = ""
        mTradeName = ""
        mClassification = ""
        mViolationTypeCode = ""
        ' Date.MinValue marks an occurrence date that has not been set, since a DateTime field
        ' cannot be null.
        mOccurredDate = Date.MinValue
        mEventActivity = ""
        mFineAssessed = 0D
        mSanctionPoints = 0
    End Sub

    'The Verify method actually doesn't do anything.  It's just required by the base class.
    Public Overrides Sub Verify()

    End Sub
End Class
