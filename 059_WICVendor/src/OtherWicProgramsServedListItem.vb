' Links a VendorId to an OtherProgramId with a Deleted flag, as a business object whose InitObject
' loads OtherWicProgramsServedListItemMapping into FieldValues and resets all three fields.
Imports WIC.Vendor.Mapping


Public Class OtherWicProgramsServedListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Properties"

    Private mVendorId As String
    Private mOtherProgramId As Integer
    ''' <summary>
    ''' Deleted marks an item while it stays in its collection;
    ''' OtherWicProgramsServedListItems.ContainItems ignores this flag, so a marked item still
    ''' counts as present.
    ''' </summary>
    Private mDeleted As Boolean

    Public Property Deleted() As Boolean
        Get
            Return mDeleted
        End Get
        Set(ByVal Value As Boolean)
            mDeleted = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property OtherProgramId() As Integer
        Get
            Return mOtherProgramId
        End Get
        Set(ByVal Value As Integer)
            mOtherProgramId = Value
        End Set
    End Property

#End Region

#Region "Object Constructors"

    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        Me.FieldMappings = OtherWicProgramsServedListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        mVendorId = ""
        mDeleted = False
        mOtherProgramId = 0
    End Sub

#End Region

    Public Overrides Sub Verify()

    End Sub

End Class
