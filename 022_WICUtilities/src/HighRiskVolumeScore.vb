' Business object for one volume score row: a low and a high decimal amount, the score, an
' effective date and audit fields. The constructor calls InitObject, which loads
' HighRiskVolumeScoreMapping into the base field values and sets each member to zero, an empty
' string or the Date default.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class HighRiskVolumeScore
    Inherits BusinessObject

#Region "Private Member Variables"
    ''' <summary>
    ''' The three Decimal fields start at 0; Verify is empty, so any pair of amounts is accepted.
    ''' </summary>
    Private mLowAmount As Decimal
    Private mHighAmount As Decimal
    Private mVolumeScore As Decimal
    ''' <summary>
    ''' Starts as Nothing, which for a Date is 1/1/0001, until set.
    ''' </summary>
    Private mEffectiveDate As Date
    Private mCreateUser As String
    Private mCreateDate As Date
    Private mModifyUser As String
    Private mModifyDate As Date

#End Region

#Region "Public Properties"
   
    Public Property EffectiveDate() As Date
        Get
            Return mEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mEffectiveDate = Value
        End Set
    End Property

    Public Property LowAmount() As Decimal
        Get
            Return mLowAmount
        End Get
        Set(ByVal Value As Decimal)
            mLowAmount = Value
        End Set
    End Property
    
    Public Property HighAmount() As Decimal
        Get
            Return mHighAmount
        End Get
        Set(ByVal Value As Decimal)
            mHighAmount = Value
        End Set
    End Property

    Public Property VolumeScore() As Decimal
        Get
            Return mVolumeScore
        End Get
        Set(ByVal Value As Decimal)
            mVolumeScore = Value
        End Set
    End Property

    Public Property CreateUser() As String
        Get
            Return mCreateUser
        End Get
        Set(ByVal Value As String)
            mCreateUser = Value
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

    Public Property ModifyUser() As String
        Get
            Return mModifyUser
        End Get
        Set(ByVal Value As String)
            mModifyUser = Value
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
    ''' Construction runs InitObject so a new instance already has its mappings and defaults.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitObject()
    End Sub
#End Region

#Region "Overrides"
    ''' <summary>
    ''' Called from the constructor; mappings are assigned first because FieldValues.Load is given
    ''' them.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' GetMappings is called without parentheses here, which VB allows for a parameterless
        ' function.
        FieldMappings = Utilities.Mapping.HighRiskVolumeScoreMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mEffectiveDate = Nothing
        mLowAmount = 0
        mHighAmount = 0
        mVolumeScore = 0
        mCreateUser = ""
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing
    End Sub
    ''' <summary>
    ''' Empty override: no validation for this object.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
