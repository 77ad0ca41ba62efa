' Models one high-risk criterion record whose fields are carried as plain properties, plus
' HighRiskCriterias for typed indexed access over the shared business object collection. The
' constructor runs InitObject to load field mappings and set defaults. The Description setter is
' the only one that alters its input, cutting it to 1000 characters. The = and <> operators both
' go through IsEqual, which compares a fixed subset of the fields one by one and stops at the
' first difference.
Option Strict On
Option Explicit On
Imports System.ComponentModel
Imports DRALENIA.BPDS.CoreUtility
Imports Microsoft.VisualBasic

''' <summary>
''' The Serializable attribute lets runtime serializers include these fields; all of them are
''' strings, numbers or booleans.
''' </summary>
<Serializable()> _
Public Class HighRiskCriteria
    Inherits DRALENIA.BPDS.BusinessObject

    Private mHighRiskCriteriaID As Integer
    Private mName As String
    Private mAutoAssign As Boolean
    Private mOperator As String
    Private mValue As Decimal
    Private mTip As String
    Private mFactor As Decimal
    Private mInclude As Boolean
    Private mSortOrder As Integer
    Private mDescription As String
    Private mDescription2 As String
    Private mValueFormat As String
    Private mDefaultValue As Decimal

    Public Property HighRiskCriteriaID() As Integer
        Get
            Return Me.mHighRiskCriteriaID
        End Get
        Set(ByVal Value As Integer)
            Me.mHighRiskCriteriaID = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return Me.mName
        End Get
        Set(ByVal Value As String)
            Me.mName = Value
        End Set
    End Property

    Public Property AutoAssign() As Boolean
        Get
            Return Me.mAutoAssign
        End Get
        Set(ByVal Value As Boolean)
            Me.mAutoAssign = Value
        End Set
    End Property

    Public Property [Operator]() As String
        Get
            Return Me.mOperator
        End Get
        Set(ByVal Value As String)
            Me.mOperator = Value
        End Set
    End Property

    Public Property Value() As Decimal
        Get
            Return Me.mValue
        End Get
        Set(ByVal Value As Decimal)
            Me.mValue = Value
        End Set
    End Property

    Public Property Tip() As String
        Get
            Return Me.mTip
        End Get
        Set(ByVal Value As String)
            Me.mTip = Value
        End Set
    End Property

    Public Property Factor() As Decimal
        Get
            Return Me.mFactor
        End Get
        Set(ByVal Value As Decimal)
            Me.mFactor = Value
        End Set
    End Property

    Public Property Include() As Boolean
        Get
            Return Me.mInclude
        End Get
        Set(ByVal Value As Boolean)
            Me.mInclude = Value
        End Set
    End Property

    Public Property SortOrder() As Integer
        Get
            Return Me.mSortOrder
        End Get
        Set(ByVal Value As Integer)
            Me.mSortOrder = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Me.mDescription
        End Get
        Set(ByVal Value As String)
            ' Nothing is stored as it is.
            If Not Value Is Nothing AndAlso Value.Length > 1000 Then
                ' Example: a 1,200-character description keeps only its first 1000 characters. A
                ' string of 1000 or fewer characters, or the empty string, is stored unchanged.
                Value = Value.Substring(0, 1000)
            End If
            Me.mDescription = Value
        End Set
    End Property
    Public Property Description2() As String
        Get
            Return Me.mDescription2
        End Get
        Set(ByVal Value As String)
            Me.mDescription2 = Value
        End Set
    End Property

    Public Property ValueFormat() As String
        Get
            Return Me.mValueFormat
        End Get
        Set(ByVal Value As String)
            Me.mValueFormat = Value
        End Set
    End Property

    Public Property DefaultValue() As Decimal
        Get
            Return Me.mDefaultValue
        End Get
        Set(ByVal Value As Decimal)
            Me.mDefaultValue = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    ''' <summary>
    ''' FieldMappings is set first because FieldValues.Load takes it. The numeric fields start at 0
    ''' (New Decimal is zero), the flags at False and all strings at empty.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = Mapping.HighRiskCriteriaMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)
        Me.mHighRiskCriteriaID = 0
        Me.mName = ""
        Me.mAutoAssign = False
        Me.mOperator = ""
        Me.mValue = New Decimal
        Me.mTip = ""
        Me.mFactor = New Decimal
        Me.mInclude = False
        Me.mSortOrder = 0
        Me.mDescription = ""
        Me.mDescription2 = ""
        Me.mValueFormat = ""
        Me.mDefaultValue = New Decimal
    End Sub

    Public Overrides Sub Verify()
    End Sub

    ''' <summary>
    ''' VB requires = and &lt;&gt; to be declared together. Both delegate to IsEqual, so they can
    ''' never disagree.
    ''' </summary>
    Public Shared Operator =(ByVal clsA As HighRiskCriteria, ByVal clsB As HighRiskCriteria) As Boolean
        Return IsEqual(clsA, clsB)
    End Operator

    Public Shared Operator <>(ByVal clsA As HighRiskCriteria, ByVal clsB As HighRiskCriteria) As Boolean
        Return Not IsEqual(clsA, clsB)
    End Operator

    ''' <summary>
    ''' Compares HighRiskCriteriaID, Name, AutoAssign, Operator, Value, Tip, Factor, Include,
    ''' SortOrder and Description, returning False at the first mismatch. Description2, ValueFormat
    ''' and DefaultValue are not compared, so two objects that differ only there are equal. If
    ''' either argument is Nothing, the first property read raises NullReferenceException, including
    ''' through the = operator, so test for Nothing with Is.
    ''' </summary>
    Public Shared Function IsEqual(ByVal clsA As HighRiskCriteria, ByVal clsB As HighRiskCriteria) As Boolean
        If Not clsA.HighRiskCriteriaID = clsB.HighRiskCriteriaID Then
            Return False
        End If
        ' VB string equality treats Nothing and the empty string as equal. Under Option Compare
        ' Binary, the default, it is case-sensitive, so "Abc" and "abc" differ.
        If Not clsA.Name = clsB.Name Then
            Return False
        End If
        If Not clsA.AutoAssign = clsB.AutoAssign Then
            Return False
        End If
        If Not clsA.Operator = clsB.Operator Then
            Return False
        End If
        ' Decimal comparison ignores trailing zeros, so 1.0 and 1.00 compare equal.
        If Not clsA.Value = clsB.Value Then
            Return False
        End If
        If Not clsA.Tip = clsB.Tip Then
            Return False
        End If
        If Not clsA.Factor = clsB.Factor Then
            Return False
        End If
        If Not clsA.Include = clsB.Include Then
            Return False
        End If
        If Not clsA.SortOrder = clsB.SortOrder Then
            Return False
        End If
        ' Descriptions are compared after the setter has truncated them, so two inputs that share
        ' their first 1000 characters compare equal.
        If Not clsA.Description = clsB.Description Then
            Return False
        End If
        Return True
    End Function

End Class

Public Class HighRiskCriterias
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Property Item(ByVal index As Integer) As HighRiskCriteria
        Get
            Return CType(MyBase.Item(index), HighRiskCriteria)
        End Get
        Set(ByVal Value As HighRiskCriteria)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
