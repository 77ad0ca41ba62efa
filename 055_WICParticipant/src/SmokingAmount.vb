' SmokingAmount holds a description with a minimum and a maximum integer value, plus create and
' modify user and date fields. SmokingAmountItems stores them in a collection with a default,
' typed indexer. InitObject binds SmokingAmountMapping, loads FieldValues from it, and resets
' every field to an empty string, zero or Date.MinValue. Verify is empty, so nothing checks the
' minimum against the maximum.
Imports System
Imports WIC.Common
Imports WIC.Participant.Mapping

Public Class SmokingAmount
    Inherits DRALENIA.BPDS.BusinessObject

    Private mSmokingAmountId As Int32
    Private mDescription As String
    Private mMinimumValue As Int32
    Private mMaximumValue As Int32
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    Public Property SmokingAmountId() As Int32
        Get
            Return mSmokingAmountId
        End Get
        Set(ByVal Value As Int32)
            mSmokingAmountId = Value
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

    Public Property MinimumValue() As Int32
        Get
            Return mMinimumValue
        End Get
        Set(ByVal Value As Int32)
            mMinimumValue = Value
        End Set
    End Property

    Public Property MaximumValue() As Int32
        Get
            Return mMaximumValue
        End Get
        Set(ByVal Value As Int32)
            mMaximumValue = Value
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

    ''' <summary>
    ''' Unlike Signature's constructor, this one does not call InitObject itself, so the defaults
    ''' below are set only when InitObject runs.
    ''' </summary>
    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        ' Mappings are assigned before Load because Load reads FieldMappings.
        FieldMappings = SmokingAmountMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        mSmokingAmountId = 0
        mDescription = ""
        ' Both bounds reset to 0, so a freshly initialised object carries the range 0 to 0.
        mMinimumValue = 0
        mMaximumValue = 0
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class

Public Class SmokingAmountItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Default lets callers write items(i) instead of items.Item(i). The getter's CType throws
    ''' InvalidCastException if the element is not a SmokingAmount.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Int32) As SmokingAmount
        Get
            Return CType(MyBase.Item(index), SmokingAmount)
        End Get
        Set(ByVal Value As SmokingAmount)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
