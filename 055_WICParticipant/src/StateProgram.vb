' StateProgram extends ReferralProgram with a sort value and an active flag held as text, and
' StatePrograms is its typed collection. Its InitObject binds StateProgramMapping and resets only
' its own two fields plus mModifyUserId.
Imports System
Imports WIC.Common
Imports WIC.Participant.Mapping

Public Class StateProgram
    Inherits ReferralProgram

    Private mSortValue As Int32
    Private mActive As String

    Public Property SortValue() As Int32
        Get
            Return mSortValue
        End Get
        Set(ByVal Value As Int32)
            mSortValue = Value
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

    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' MyBase.InitObject is not called, so any defaults the base InitObject sets are not applied
    ''' through this path.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = StateProgramMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        mSortValue = 0
        mActive = ""
        ' mModifyUserId is not declared in this class, yet it is reset here along with the two new
        ' fields.
        mModifyUserId = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class

Public Class StatePrograms
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Shadows Property Item(ByVal index As Int32) As StateProgram
        Get
            Return CType(MyBase.Item(index), StateProgram)
        End Get
        Set(ByVal Value As StateProgram)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
