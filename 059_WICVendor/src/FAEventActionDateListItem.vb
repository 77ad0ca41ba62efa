' Defines a report row that extends VendorAddressReportListItem with a follow-up text, an integer
' type, an action date and a state, plus a typed collection of such rows. The constructor runs
' InitObject immediately. InitObject attaches FAEventActionDateListItemMapping to the base, loads
' it into FieldValues, and blanks both the inherited vendor and physical address values and this
' class's own fields.
Imports WIC.Common
Imports WIC.FoodInstruments.Enums
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS

Public Class FAEventActionDateListItem
    Inherits VendorAddressReportListItem

#Region " Accessors "

    Private mEventFollowup As String
    Public Property EventFollowup() As String
        Get
            Return mEventFollowup
        End Get
        Set(ByVal value As String)
            ' The setter trims surrounding whitespace, so "  Yes " is stored as "Yes", and
            ' assigning Nothing throws NullReferenceException.
            mEventFollowup = value.Trim()
        End Set
    End Property

    Private mType As Integer
    Public Property Type() As Integer
        Get
            Return mType
        End Get
        Set(ByVal value As Integer)
            mType = value
        End Set
    End Property

    Private mActionDate As DateTime
    Public Property ActionDate() As DateTime
        Get
            Return mActionDate
        End Get
        Set(ByVal value As DateTime)
            mActionDate = value
        End Set
    End Property

    Private mState As String
    Public Property State() As String
        Get
            Return mState
        End Get
        Set(ByVal value As String)
            mState = value
        End Set
    End Property

#End Region

#Region " Construction "

    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region " Methods "

    Protected Overrides Sub InitObject()

        MyBase.FieldMappings = FAEventActionDateListItemMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)

        ' The inherited vendor and address values are reset through their public properties, while
        ' this class's own values are reset through their private fields below.
        VendorId = String.Empty
        VendorName = String.Empty

        PhysicalAddress1 = String.Empty
        PhysicalAddress2 = String.Empty
        PhysicalCity = String.Empty
        PhysicalZipCode = String.Empty
        mEventFollowup = String.Empty
        mType = 0
        mActionDate = DateTime.MinValue

        mState = ""

    End Sub

    Overrides Sub Verify()
    End Sub

#End Region

End Class

Public Class FAEventActionDateListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Accessors "

    ''' <summary>
    ''' Casts on read, so an element that is not a FAEventActionDateListItem makes the getter throw
    ''' InvalidCastException; the setter stores the value without any check.
    ''' </summary>
    Public Shadows Default Property Item(ByVal index As Integer) As FAEventActionDateListItem
        Get
            Return CType(MyBase.Item(index), FAEventActionDateListItem)
        End Get
        Set(ByVal Value As FAEventActionDateListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
