' Holds a vendor's high-risk analysis result: a Decimal id, the vendor id, the analysis date, a
' score, tip analysis text, a fiscal year and audit fields. New runs InitObject, which installs
' the mappings from HighRiskAnalysisResultsMapping, loads field values and then resets three of
' the fields. HighRiskAnalysisResultsDetail carries a HighRiskAnalysisResultsID of its own, typed
' Integer rather than Decimal.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

<Serializable()> _
Public Class HighRiskAnalysisResults

    Inherits BusinessObject

#Region "Private Variables"

    ''' <summary>
    ''' A Decimal rather than an Integer; the Nothing assigned to it in InitObject becomes 0.
    ''' </summary>
    Private mHighRiskAnalysisResultsID As Decimal
    Private mVendorID As String
    Private mAnalysisDate As Date
    Private mHighRiskScore As Decimal
    Private mTip As String
    Private mFiscalYear As String
    Private mCreateUserId As String
    Private mCreateDTTM As Date
    Private mModifyUserId As String
    Private mModifyDTTM As Date

#End Region

#Region "Public Properties"

    Public Property HighRiskAnalysisResultsID() As Decimal
        Get
            Return mHighRiskAnalysisResultsID
        End Get
        Set(ByVal Value As Decimal)
            mHighRiskAnalysisResultsID = Value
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

    Public Property AnalysisDate() As Date
        Get
            Return mAnalysisDate
        End Get
        Set(ByVal Value As Date)
            mAnalysisDate = Value
        End Set
    End Property

    Public Property HighRiskScore() As Decimal
        Get
            Return mHighRiskScore
        End Get
        Set(ByVal Value As Decimal)
            mHighRiskScore = Value
        End Set
    End Property

    ''' <summary>
    ''' TipAnalysis is the public name of the mTip field.
    ''' </summary>
    Public Property TipAnalysis() As String
        Get
            Return mTip
        End Get
        Set(ByVal Value As String)
            mTip = Value
        End Set
    End Property

    Public Property FiscalYear() As String
        Get
            Return mFiscalYear
        End Get
        Set(ByVal Value As String)
            mFiscalYear = Value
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

    Public Property CreateDTTM() As Date
        Get
            Return mCreateDTTM
        End Get
        Set(ByVal Value As Date)
            mCreateDTTM = Value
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

    Public Property ModifyDTTM() As Date
        Get
            Return mModifyDTTM
        End Get
        Set(ByVal Value As Date)
            mModifyDTTM = Value
        End Set
    End Property

#End Region

#Region "New"

    Public Sub New()

        MyBase.New()

        InitObject()

    End Sub

#End Region

#Region "Init Object"

    ''' <summary>
    ''' Only the id, vendor id and score are reset. The id and score become 0, which is what Nothing
    ''' means for a Decimal, and the vendor id becomes an empty string. The other fields keep their
    ''' type defaults, so strings such as TipAnalysis and FiscalYear stay Nothing and the dates stay
    ''' Date.MinValue.
    ''' </summary>
    Protected Overrides Sub InitObject()

        FieldMappings = HighRiskAnalysisResultsMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mHighRiskAnalysisResultsID = Nothing
        mVendorID = ""
        mHighRiskScore = Nothing

    End Sub

#End Region


#Region "Verify"

    ''' <summary>
    ''' No validation rules, so Verify returns without checking anything.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
