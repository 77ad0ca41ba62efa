' Represents one violation type with its category, ID, description, sanction points, day counts,
' sort order and audit fields. ViolationTypes collects these and offers lookups by ID and by
' description. A ViolationType gets its field mappings from Mapping.ViolationTypeMapping when
' constructed and resets its fields to empty or zero. The collection's lookups scan every item in
' order, so their cost grows with the count. Where a single item is returned, the first match
' wins, while the points functions add up all matches.
Imports System.Runtime.CompilerServices
Imports DRALENIA.BPDS
Imports WIC.Common


Public Class ViolationType
    Inherits BusinessObject

#Region "Private Members"
    Private mCategory As String
    Private mViolationTypeId As String
    Private mDescription As String
    Private mSanctionPoints As Int32
    Private mDaysToApply As Int32
    Private mIsFormulaUsed As Boolean
    Private mDaysToDisqualification As Int32
    Private mSortValue As Int32
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    ''' <summary>
    ''' InitObject sets neither this field nor mViolationChecked, so after construction they hold 0
    ''' and False as plain default values.
    ''' </summary>
    Private mOriginalSanctionPoints As Int32
    Private mViolationChecked As Boolean
    Private mActive As String

#End Region

#Region "Public Properties"
    Public Property Category() As String
        Get
            Return mCategory
        End Get
        Set(ByVal Value As String)
            mCategory = Value
        End Set
    End Property

    Public Property ViolationTypeId() As String
        Get
            Return mViolationTypeId
        End Get
        Set(ByVal Value As String)
            mViolationTypeId = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' The collection's points functions sum this value, and it has no range check, so negative
    ''' values are stored and summed as given.
    ''' </summary>
    Public Property SanctionPoints() As Int32
        Get
            Return mSanctionPoints
        End Get
        Set(ByVal Value As Int32)
            mSanctionPoints = Value
        End Set
    End Property

    Public Property DaysToApply() As Int32
        Get
            Return mDaysToApply
        End Get
        Set(ByVal Value As Int32)
            mDaysToApply = Value
        End Set
    End Property

    Public Property IsFormulaUsed() As Boolean
        Get
            Return mIsFormulaUsed
        End Get
        Set(ByVal Value As Boolean)
            mIsFormulaUsed = Value
        End Set
    End Property

    Public Property DaysToDisqualification() As Int32
        Get
            Return mDaysToDisqualification
        End Get
        Set(ByVal Value As Int32)
            mDaysToDisqualification = Value
        End Set
    End Property

    Public Property SortValue() As Int32
        Get
            Return mSortValue
        End Get
        Set(ByVal Value As Int32)
            mSortValue = Value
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

    Public Property OriginalSanctionPoints() As Int32
        Get
            Return mOriginalSanctionPoints
        End Get
        Set(ByVal Value As Int32)
            mOriginalSanctionPoints = Value
        End Set
    End Property

    Public Property ViolationChecked() As Boolean
        Get
            Return mViolationChecked
        End Get
        Set(ByVal Value As Boolean)
            mViolationChecked = Value
        End Set
    End Property

    Public Property Active() As String
        Get
            Return mActive
        End Get
        Set(ByVal Value As String)
            mActive = Value
        End Set
    End Property

#End Region

#Region "Public Methods"
    Public Sub New()
        MyBase.New()
        Call InitObject()
    End Sub

    ''' <summary>
    ''' Called by the constructor. The mappings are assigned before FieldValues.Load reads them, and
    ''' both dates take the default Date value.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.ViolationTypeMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mCategory = ""
        mViolationTypeId = ""
        mDescription = ""
        mSanctionPoints = 0
        mDaysToApply = 0
        mIsFormulaUsed = False
        mDaysToDisqualification = 0
        mSortValue = 0
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mActive = ""
    End Sub

    ''' <summary>
    ''' Left empty, so this type rejects no value.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class ViolationTypes
    Inherits BusinessObjectCollection

#Region "Public Methods"

    Default Public Shadows Property Item(ByVal index As Integer) As ViolationType
        Get
            Return CType(MyBase.Item(index), ViolationType)
        End Get
        Set(ByVal Value As ViolationType)
            MyBase.Item(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Lookup by ID string: returns the first item whose ViolationTypeId equals Index, or Nothing
    ''' when none does or the collection is empty.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal Index As String) As ViolationType
        Get
            Dim i As Int32 = 0
            ' The loop runs from 0 to Count - 1. With an empty collection the range is 0 to -1, so
            ' the body is skipped and Return Nothing is reached.
            For counter As Int16 = CShort(i) To CShort(Count - 1)
                If CType(MyBase.Item(counter), ViolationType).ViolationTypeId = Index Then
                    Return CType(MyBase.Item(counter), ViolationType)
                End If
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Adds the SanctionPoints of every item whose ViolationTypeId equals ID, so duplicate IDs add
    ''' up: items with ID "5" carrying 3 and 4 points give 7. An empty collection or no match gives
    ''' 0.
    ''' </summary>
    Public Function GetPointsForThisType(ByVal ID As String) As Int32
        If Me.Count = 0 Then Return 0
        Dim IntCount As Int32
        Dim violationtype As ViolationType
        For Each violationtype In Me
            If violationtype.ViolationTypeId = ID Then
                IntCount = IntCount + violationtype.SanctionPoints
            End If
        Next
        Return IntCount
    End Function
    ''' <summary>
    ''' Sums points the same way as GetPointsForThisType but matches on Description, so two types
    ''' that share one description have their points combined into a single total.
    ''' </summary>
    Public Function GetPointsByDescription(ByVal Desc As String) As Int32
        If Me.Count = 0 Then Return 0
        Dim IntCount As Int32
        Dim violationtype As ViolationType
        For Each violationtype In Me
            If violationtype.Description = Desc Then
                IntCount = IntCount + violationtype.SanctionPoints
            End If
        Next
        Return IntCount
    End Function
    ''' <summary>
    ''' Returns the first item whose ViolationTypeId equals ID, or Nothing. Unlike the string
    ''' indexer, it walks the collection with For Each rather than by position.
    ''' </summary>
    Public Function GetItemByID(ByVal ID As String) As ViolationType
        For Each violationType As ViolationType In Me
            If violationType.ViolationTypeId = ID Then
                Return violationType
            End If
        Next
        Return Nothing
    End Function

#End Region

End Class
