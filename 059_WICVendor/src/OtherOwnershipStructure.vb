' Holds one ownership structure entry, an integer id and a description, as a business object. Its
' InitObject loads mappings from OtherOwnershipStructureMapping into FieldValues before zeroing
' the id and emptying the description, and its Verify does no checks.
Imports WIC.Vendor.Mapping

Public Class OtherOwnershipStructure
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Properties"


    Private mOtherOwnershipStructureId As Integer
    Public Property OtherOwnershipStructureId() As Integer
        Get
            Return mOtherOwnershipStructureId
        End Get
        Set(ByVal Value As Integer)
            mOtherOwnershipStructureId = Value
        End Set
    End Property


    Private mDescription As String
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property


#End Region

#Region "Object Constructors"

    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        Me.FieldMappings = OtherOwnershipStructureMapping.GetMappings
        ' Load takes the FieldMappings assigned on the line before, so these two lines must stay
        ' in this order.
        Me.FieldValues.Load(Me.FieldMappings)

        mOtherOwnershipStructureId = 0
        mDescription = ""
    End Sub

#End Region

    Public Overrides Sub Verify()

    End Sub

End Class
