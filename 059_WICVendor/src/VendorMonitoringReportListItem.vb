''' <summary>
''' Carries one row of a vendor monitoring report: staff member, vendor id and name, visit type,
''' date and reason, sanction points, violation text and monitoring visit id. The constructor calls
''' InitObject, which loads the VendorMonitoringReportListItemMapping field list into FieldValues
''' and resets each of the nine backing fields. VendorMonitoringReportListItems gives typed,
''' index-based access to a collection of these rows.
''' </summary>
Public Class VendorMonitoringReportListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "  Properties "
    Private mStaffName As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property StaffName() As String
        Get
            Return mStaffName
        End Get
        Set(ByVal Value As String)
            mStaffName = Value
        End Set
    End Property

    Private mVendorId As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property


    Private mVendorName As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get
        Set(ByVal Value As String)
            mVendorName = Value
        End Set
    End Property

    Private mVisitType As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property VisitType() As String
        Get
            Return mVisitType
        End Get
        Set(ByVal Value As String)
            mVisitType = Value
        End Set
    End Property

    ''' <summary>
    ''' A Date is a value type and cannot hold Nothing, so an unset visit date reads as
    ''' Date.MinValue.
    ''' </summary>
    Private mVisitDate As Date
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property VisitDate() As Date
        Get
            Return mVisitDate
        End Get
        Set(ByVal Value As Date)
            mVisitDate = Value
        End Set
    End Property

    Private mVisitReason As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property VisitReason() As String
        Get
            Return mVisitReason
        End Get
        Set(ByVal Value As String)
            mVisitReason = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer, so an unset value and a genuine zero both read as 0.
    ''' </summary>
    Private mSanctionPoints As Integer
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property SanctionPoints() As Integer
        Get
            Return mSanctionPoints
        End Get
        Set(ByVal Value As Integer)
            mSanctionPoints = Value
        End Set
    End Property

    Private mViolationDescription As String
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property ViolationDescription() As String
        Get
            Return mViolationDescription
        End Get
        Set(ByVal Value As String)
            mViolationDescription = Value
        End Set
    End Property



    Private mMonitoringVisitId As Integer
    ''' <summary>
    ''' Gets or sets the value.
    ''' </summary>
    Public Property MonitoringVisitId() As Integer
        Get
            Return mMonitoringVisitId
        End Get
        Set(ByVal Value As Integer)
            mMonitoringVisitId = Value
        End Set
    End Property
#End Region
#Region " Base Overrides "

    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings is set before FieldValues.Load receives it. Reversing the two lines would
        ' load from whatever list FieldMappings held before.
        Me.FieldMappings = Mapping.VendorMonitoringReportListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
        mVendorId = ""
        mVendorName = ""
        mVisitType = ""
        ' Assigning Nothing to a Date stores Date.MinValue, and assigning it to the Integer fields
        ' below stores 0.
        mVisitDate = Nothing
        mVisitReason = ""
        mSanctionPoints = Nothing
        mViolationDescription = ""
        mMonitoringVisitId = Nothing
        ' Every string field starts as "", so its property never returns Nothing before a value is
        ' set.
        mStaffName = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region
End Class

Public Class VendorMonitoringReportListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Shadows hides the base Item by name, so this typed indexer applies only through a
    ''' VendorMonitoringReportListItems reference. A base-typed reference reaches the base Item.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As VendorMonitoringReportListItem
        Get
            ' DirectCast throws InvalidCastException if the stored element is not a
            ' VendorMonitoringReportListItem or a subclass of it.
            Return DirectCast(MyBase.Item(index), VendorMonitoringReportListItem)
        End Get
        Set(ByVal Value As VendorMonitoringReportListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
