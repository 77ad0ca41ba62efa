' Defines one adjunctive income eligibility record whose members map field by field to a database
' row through the BPDS field mappings, plus a typed collection that holds several of them.
' InitObject assigns the mapping before FieldValues.Load reads it and then resets every member to
' its default, and the collection's indexer casts what it stores back to this type.
Option Explicit On 

Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataMapping

Public Class AdjunctiveIncomeEligibilities
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Shadows the untyped base indexer so callers get AdjunctiveIncomeEligibility directly; the
    ''' getter's cast throws if some other object was stored at that index, and the setter does no
    ''' type check.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As AdjunctiveIncomeEligibility
        Get
            Return CType(MyBase.Item(index), AdjunctiveIncomeEligibility)
        End Get
        Set(ByVal Value As AdjunctiveIncomeEligibility)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class

Public Class AdjunctiveIncomeEligibility
    Inherits DRALENIA.BPDS.BusinessObject

    ' Holds full content for row from the db
    Private mAdjunctiveId As Integer
    Private mAdjunctiveType As Integer
    Private mName As String
    Private mActive As Boolean
    Private mIndividualOnly As Boolean
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#Region "Property Procedures "

    Public Property AdjunctiveId() As Integer
        Get
            AdjunctiveId = mAdjunctiveId
        End Get
        Set(ByVal Value As Integer)
            mAdjunctiveId = Value
        End Set
    End Property

    Public Property AdjunctiveType() As Integer
        Get
            AdjunctiveType = mAdjunctiveType
        End Get
        Set(ByVal Value As Integer)
            mAdjunctiveType = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Name = mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    Public Property Active() As Boolean
        Get
            Active = mActive
        End Get
        Set(ByVal Value As Boolean)
            mActive = Value
        End Set
    End Property

    Public Property IndividualOnly() As Boolean
        Get
            IndividualOnly = mIndividualOnly
        End Get
        Set(ByVal Value As Boolean)
            mIndividualOnly = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            CreateUserId = mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            CreateDate = mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            ModifyUserId = mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            ModifyDate = mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region " Methods "

    Public Sub New()
        ' Construction is left to BusinessObject; this class does no work of its own here.
        MyBase.New()
    End Sub

    ''' <summary>
    ''' FieldValues.Load reads FieldMappings, so the mapping must be assigned before the load.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' NOTE: FieldMappings only work if the member variables are named exactly
        '       like their corresponding field names, but they do not need to be
        '       listed in the same order.

        ' Define mappings between object members and fields
        FieldMappings = Mapping.AdjunctiveIncomeEligibilityMapping.GetMappings
        ' Populate the FieldValues property with the default values of the fields
        FieldValues.Load(FieldMappings)

        'Default values for the db fields. These should be updated whenever
        'the corresponding stored procedure is updated
        mAdjunctiveId = 0
        mAdjunctiveType = 0
        mName = ""
        mActive = False
        mIndividualOnly = False
        mCreateUserId = ""
        ' Assigning Nothing to a Date gives DateTime.MinValue, not a null, so an unset create or
        ' modify date still reads as a real value.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub

    ''' <summary>
    ''' Verify raises no rules, so every combination of field values passes verification.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
