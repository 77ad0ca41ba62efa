''' <summary>
''' Extends VendorAddressReportListItem with an initial contract date, last onsite and last visit
''' dates, a reason string and a physical state code. Its InitObject override replaces FieldMappings
''' with Mapping.VendorOnsiteVisitListItemMapping, reloads FieldValues from it, and resets the five
''' fields declared here. VendorOnsiteVisitListItems gives typed indexed access to a collection of
''' these items.
''' </summary>
Public Class VendorOnsiteVisitListItem
    Inherits VendorAddressReportListItem

#Region "New properties "

    Private mDateInitContract As Date
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property DateInitContract() As Date
        Get
            Return mDateInitContract
        End Get
        Set(ByVal Value As Date)
            mDateInitContract = Value
        End Set
    End Property


    Private mDateLastOnsiteVisit As Date
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property DateLastOnsiteVisit() As Date
        Get
            Return mDateLastOnsiteVisit
        End Get
        Set(ByVal Value As Date)
            mDateLastOnsiteVisit = Value
        End Set
    End Property

    Private mDateLastVisit As Date
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property DateLastVisit() As Date
        Get
            Return mDateLastVisit
        End Get
        Set(ByVal Value As Date)
            mDateLastVisit = Value
        End Set
    End Property

    Private mReason As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property Reason() As String
        Get
            Return mReason
        End Get
        Set(ByVal Value As String)
            mReason = Value
        End Set
    End Property

    Private mPhysicalStateCode As String
    Public Property PhysicalStateCode() As String
        Get
            Return mPhysicalStateCode
        End Get
        Set(ByVal Value As String)
            mPhysicalStateCode = Value
        End Set
    End Property
#End Region

#Region " Base Overrides "

    Public Sub New()
        MyBase.New()
        ' InitObject is overridable, so this call runs the override below, which puts this type's
        ' mapping list in FieldMappings.
        Me.InitObject()
    End Sub

    ''' <summary>
    ''' Does not call MyBase.InitObject, so inherited fields are not reset by this method. Mapping
    ''' and field-value setup use only the list assigned here.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = Mapping.VendorOnsiteVisitListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
        ' Nothing stores Date.MinValue in each of the three date fields.
        Me.mDateInitContract = Nothing
        Me.mDateLastOnsiteVisit = Nothing
        Me.mDateLastVisit = Nothing
        Me.mPhysicalStateCode = ""
        Me.mReason = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region
End Class

Public Class VendorOnsiteVisitListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As VendorOnsiteVisitListItem
        Get
            ' DirectCast throws InvalidCastException if the stored element is not a
            ' VendorOnsiteVisitListItem or a subclass.
            Return DirectCast(MyBase.Item(index), VendorOnsiteVisitListItem)
        End Get
        Set(ByVal Value As VendorOnsiteVisitListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
