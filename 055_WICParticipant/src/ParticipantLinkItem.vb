' Holds a participant's state WIC id, household id, name and date of birth as a serialisable
' business object, with a typed serialisable list of such items. InitObject loads the mappings
' from Mapping.ParticipantLinkItemMapping into FieldValues, then clears the fields; Verify does
' nothing.
Imports System
Imports DRALENIA.BPDS

<Serializable()> _
Public Class ParticipantLinkItem
    Inherits BusinessObject

#Region "Class Member Declarations"
    ''' <summary>
    ''' InitObject clears mStateWicId and mName to String.Empty but leaves mHouseholdId alone, so
    ''' HouseholdId returns Nothing until set.
    ''' </summary>
    Private mStateWicId, mHouseholdId, mName As String
    Private mDateOfBirth As Date  'SharedDate
#End Region

#Region "Properties"

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal value As String)
            mHouseholdId = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property

    Public Property DateOfBirth() As Date
        Get
            Return mDateOfBirth
        End Get
        Set(ByVal value As Date)
            mDateOfBirth = value
        End Set
    End Property
#End Region

#Region "Methods"
    Public Sub New()
        MyBase.New()
    End Sub
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.ParticipantLinkItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mStateWicId = String.Empty
        mName = String.Empty
        ' Nothing on a Date stores Date.MinValue, so DateOfBirth reads 1/1/0001 until set.
        mDateOfBirth = Nothing
    End Sub

    Public Overrides Sub Verify()
    End Sub
#End Region

End Class

<Serializable()> _
Public Class ParticipantLinkItems
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As ParticipantLinkItem
        Get
            Return CType(MyBase.Item(index), ParticipantLinkItem)
        End Get
        Set(ByVal Value As ParticipantLinkItem)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
