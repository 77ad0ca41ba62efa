' Represents one entry of a high-risk report as a business object whose values live in private
' fields behind plain get/set properties. Creating an instance runs the base constructor and then
' InitObject. InitObject loads the field mappings from Mapping.HighRiskReportListItemMapping into
' FieldValues and resets every field to an empty string, zero or False. The properties do no
' conversion or checking, and Verify adds no rules, so the object carries whatever values a caller
' or loader assigns.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' Summary description for HighRiskReportListItem.
''' </summary>
Public Class HighRiskReportListItem
    Inherits BusinessObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' Date parts and the percent increase are kept as strings, so no numeric or calendar check is
    ''' applied; a month value such as "13" is stored as given.
    ''' </summary>
    Private mVendorId, mTradeName, mPeerGroup, mHighRiskYearMonth As String
    Private mHighRiskMonth, mHighRiskYear, mPercentIncrease As String
    ''' <summary>
    ''' Report flags; each starts as False after InitObject and changes only through its property
    ''' setter.
    ''' </summary>
    Private mLoVar, mHighAvg, mHighCost, mOver10Percent As Boolean
    Private mFiveDollarOfMax, mWithIn85Percent As Boolean
    ''' <summary>
    ''' Scores, rank and complaint count; all start at zero and accept any Integer, including
    ''' negatives.
    ''' </summary>
    Private mVolScore, mRiskScore, mRank, mComplaints As Integer
    Private mPeerGroupCode As Integer
    Private mOutSideArea As Boolean

#End Region
    ''' <summary>
    ''' The getter assigns to the property name instead of using Return, which in Visual Basic gives
    ''' the same result: the value of mOutSideArea.
    ''' </summary>
    Public Property OutSideArea() As Boolean
        Get
            OutSideArea = mOutSideArea
        End Get
        Set(ByVal Value As Boolean)
            mOutSideArea = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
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

    Public Property PeerGroupCode() As Integer
        Get
            Return mPeerGroupCode
        End Get
        Set(ByVal Value As Integer)
            mPeerGroupCode = Value
        End Set
    End Property

    Public Property PeerGroup() As String
        Get
            Return mPeerGroup
        End Get
        Set(ByVal Value As String)
            mPeerGroup = Value
        End Set
    End Property

    Public Property HighRiskYearMonth() As String
        Get
            Return mHighRiskYearMonth
        End Get
        Set(ByVal Value As String)
            mHighRiskYearMonth = Value
        End Set
    End Property

    Public Property HighRiskMonth() As String
        Get
            Return mHighRiskMonth
        End Get
        Set(ByVal Value As String)
            mHighRiskMonth = Value
        End Set
    End Property

    Public Property HighRiskYear() As String
        Get
            Return mHighRiskYear
        End Get
        Set(ByVal Value As String)
            mHighRiskYear = Value
        End Set
    End Property

    Public Property LoVar() As Boolean
        Get
            Return mLoVar
        End Get
        Set(ByVal Value As Boolean)
            mLoVar = Value
        End Set
    End Property

    Public Property HighAvg() As Boolean
        Get
            Return mHighAvg
        End Get
        Set(ByVal Value As Boolean)
            mHighAvg = Value
        End Set
    End Property

    Public Property HighCost() As Boolean
        Get
            Return mHighCost
        End Get
        Set(ByVal Value As Boolean)
            mHighCost = Value
        End Set
    End Property

    Public Property Over10Percent() As Boolean
        Get
            Return mOver10Percent
        End Get
        Set(ByVal Value As Boolean)
            mOver10Percent = Value
        End Set
    End Property

    Public Property FiveDollarOfMax() As Boolean
        Get
            Return mFiveDollarOfMax
        End Get
        Set(ByVal Value As Boolean)
            mFiveDollarOfMax = Value
        End Set
    End Property

    Public Property WithIn85Percent() As Boolean
        Get
            Return mWithIn85Percent
        End Get
        Set(ByVal Value As Boolean)
            mWithIn85Percent = Value
        End Set
    End Property

    Public Property PercentIncrease() As String
        Get
            Return mPercentIncrease
        End Get
        Set(ByVal Value As String)
            mPercentIncrease = Value
        End Set
    End Property

    Public Property VolScore() As Integer
        Get
            Return mVolScore
        End Get
        Set(ByVal Value As Integer)
            mVolScore = Value
        End Set
    End Property

    Public Property RiskScore() As Integer
        Get
            Return mRiskScore
        End Get
        Set(ByVal Value As Integer)
            mRiskScore = Value
        End Set
    End Property

    Public Property Rank() As Integer
        Get
            Return mRank
        End Get
        Set(ByVal Value As Integer)
            mRank = Value
        End Set
    End Property

    Public Property Complaints() As Integer
        Get
            Return mComplaints
        End Get
        Set(ByVal Value As Integer)
            mComplaints = Value
        End Set
    End Property

#Region " Class Member Declarations "
    ''' <summary>
    ''' The base constructor runs before InitObject, so any base setup is done before the mappings
    ''' and defaults here are applied.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' Mappings must be set before FieldValues.Load, which is given them as its argument;
        ' swapping these two lines would pass whatever FieldMappings held before.
        FieldMappings = Mapping.HighRiskReportListItemMapping.GetMappings
        FieldValues.Load(FieldMappings)

        ' Defaults: string fields become empty instead of Nothing, so a new item's text properties
        ' can be used without a null check.
        mVendorId = System.String.Empty
        mTradeName = System.String.Empty
        mPeerGroupCode = 0
        mPeerGroup = System.String.Empty
        mHighRiskYearMonth = System.String.Empty
        mHighRiskMonth = System.String.Empty
        mHighRiskYear = System.String.Empty
        mLoVar = False
        mHighAvg = False
        mHighCost = False
        mOver10Percent = False
        mFiveDollarOfMax = False
        mWithIn85Percent = False
        mPercentIncrease = System.String.Empty
        mVolScore = 0
        mRiskScore = 0
        mRank = 0
        mComplaints = 0
        mOutSideArea = False
    End Sub

    ''' <summary>
    ''' Performs no checks, so any combination of property values passes verification.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region
End Class
