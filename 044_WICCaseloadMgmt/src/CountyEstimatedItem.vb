' Holds one county row for a fiscal year, built on the BusinessObject base: county code and name,
' an Integer estimated eligibles balance, a Decimal affirmative action score, and create and
' modify audit fields. The constructor calls InitObject, which attaches the mappings from
' CountyEstimatedItemMapping, loads FieldValues from them and gives every field an empty, zero or
' minimum-date default. CountyEstimatedItems is the matching collection, with a typed indexer over
' its elements.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Data

Public Class CountyEstimatedItem
    Inherits BusinessObject

#Region " Fields "
    Private mFiscalYearId As String
    Private mCountyCode As String
    ''' <summary>
    ''' The balance holds whole numbers only, while the Decimal score keeps fractional values
    ''' exactly.
    ''' </summary>
    Private mEstimatedEligiblesBalanceAmount As Integer
    Private mAffirmativeActionScore As Decimal
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mCountyName As String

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
    Public Property CountyCode() As String
        Get
            Return mCountyCode
        End Get
        Set(ByVal Value As String)
            mCountyCode = Value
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
    Public Property CountyName() As String
        Get
            Return mCountyName
        End Get
        Set(ByVal Value As String)
            mCountyName = Value
        End Set
    End Property
#End Region

#Region " Constructor "

    ''' <summary>
    ''' Running InitObject here means a new item already has its mappings and defaults before any
    ''' property is read.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub 'New

#End Region

#Region " Methods "

    Protected Overrides Sub InitObject()
        ' FieldMappings is assigned before FieldValues.Load because that call takes the mappings
        ' as its input.
        FieldMappings = WIC.CaseloadMgmt.Mapping.CountyEstimatedItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mFiscalYearId = ""
        mCountyCode = ""
        mEstimatedEligiblesBalanceAmount = 0
        ' Assigning Nothing to a Decimal yields its default of 0D, so the score starts at zero
        ' just like the balance.
        mAffirmativeActionScore = Nothing
        mCreateUserId = ""
        ' Date.MinValue stands for a create or modify date that has not been set, because a Date
        ' field cannot be Nothing.
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
        mCountyName = ""
    End Sub 'InitObject

    ''' <summary>
    ''' Verify is empty, so it lets through any balance, score or county values.
    ''' </summary>
    Public Overrides Sub Verify()
        'Nothing do to
    End Sub

#End Region

End Class 'CountyEstimatedItem

#Region " CountyEstimatedItems "
Public Class CountyEstimatedItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Shadows replaces the untyped base indexer, and the CType cast throws InvalidCastException if
    ''' the stored element is not a CountyEstimatedItem.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As CountyEstimatedItem
        Get
            Return CType(MyBase.Item(index), CountyEstimatedItem)
        End Get
    End Property

End Class 'CountyEstimatedItems
#End Region
