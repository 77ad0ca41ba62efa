' Records one stopped-breastfeeding reason code against a StateWicId, with create and modify audit
' stamps; ChildBfStopReasons holds a typed list of them. InitObject attaches the
' ChildBfStopReasonMapping field map, loads field values through it and then clears the fields to
' empty strings or Date.MinValue.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping

Public Class ChildBfStopReason
    Inherits BusinessObject

#Region "Fields"
    ''' <summary>
    ''' Same name and type as Child.StateWicId, but nothing here checks that a Child with this id
    ''' exists.
    ''' </summary>
    Private mStateWicId As String
    Private mStoppedBreastfeedingReasonCode As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region "Properties"
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property
    ''' <summary>
    ''' Free text; the setter stores any string, including Nothing.
    ''' </summary>
    Public Property StoppedBreastfeedingReasonCode() As String
        Get
            Return mStoppedBreastfeedingReasonCode
        End Get
        Set(ByVal Value As String)
            mStoppedBreastfeedingReasonCode = Value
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

#Region "Constructors"
    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        ' The mapping is assigned first because FieldValues.Load receives it as its argument.
        Me.FieldMappings = ChildBfStopReasonMapping.GetMappings()

        ' Pulls/loads any values from table into the business objects field values
        FieldValues.Load(Me.FieldMappings)

        ' These resets follow the load, so they decide the field values when InitObject returns.
        mStateWicId = ""
        mStoppedBreastfeedingReasonCode = ""
        mCreateUserId = ""
        ' Assigning Nothing to a Date gives Date.MinValue.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub
#End Region

#Region " Methods -- Public "
    ''' <summary>
    ''' No validation, so a record with an empty code or id is accepted.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class

Public Class ChildBfStopReasons
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As ChildBfStopReason
        Get
            ' CType throws InvalidCastException for an element that is not a ChildBfStopReason.
            Return CType(MyBase.Item(index), ChildBfStopReason)
        End Get
        Set(ByVal Value As ChildBfStopReason)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
