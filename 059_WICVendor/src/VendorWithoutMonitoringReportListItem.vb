' One row of a report of vendors without monitoring. It holds the staff name, vendor identity, the
' last visit's type, date and reason, sanction points, a violation description, a monitoring visit
' id and a start date. The constructor calls InitObject, which attaches the mappings from
' VendorWithoutMonitoringReportListItemMapping, loads the base FieldValues from them and resets
' every field to empty, zero or Date.MinValue. The properties are plain fields with no checks.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Base

Public Class VendorWithoutMonitoringReportListItem
    Inherits BusinessObject

    Private mStaffName As String
    Private mVendorId As String
    Private mVendorName As String
    Private mVisitType As String
    ''' <summary>
    ''' LastVisitDate and StartDate stay at Date.MinValue until they are set, and that value stands
    ''' for no date.
    ''' </summary>
    Private mLastVisitDate As DateTime
    Private mVisitReason As String
    Private mSanctionPoints As Integer
    Private mViolationDescription As String
    Private mMonitoringVisitId As Integer
    Private mStartDate As DateTime

    Public Property StaffName() As String
        Get
            Return mStaffName
        End Get
        Set(ByVal Value As String)
            mStaffName = Value
        End Set
    End Property

    Public Property MonitoringVisitId() As Integer
        Get
            Return mMonitoringVisitId
        End Get
        Set(ByVal Value As Integer)
            mMonitoringVisitId = Value
        End Set
    End Property

    Public Property SanctionPoints() As Integer
        Get
            Return mSanctionPoints
        End Get
        Set(ByVal Value As Integer)
            mSanctionPoints = Value
        End Set
    End Property

    Public Property ViolationDescription() As String
        Get
            Return mViolationDescription
        End Get
        Set(ByVal Value As String)
            mViolationDescription = Value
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

    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get
        Set(ByVal Value As String)
            mVendorName = Value
        End Set
    End Property

    Public Property VisitType() As String
        Get
            Return mVisitType
        End Get
        Set(ByVal Value As String)
            mVisitType = Value
        End Set
    End Property

    Public Property LastVisitDate() As DateTime
        Get
            Return mLastVisitDate
        End Get
        Set(ByVal Value As DateTime)
            mLastVisitDate = Value
        End Set
    End Property

    Public Property VisitReason() As String
        Get
            Return mVisitReason
        End Get
        Set(ByVal Value As String)
            mVisitReason = Value
        End Set
    End Property

    Public Property StartDate() As DateTime
        Get
            Return mStartDate
        End Get
        Set(ByVal Value As DateTime)
            mStartDate = Value
        End Set
    End Property

    Public Sub New()
        ' InitObject runs here so that a new row has its mappings and defaults before any property
        ' is read.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()

        ' The mappings must be in place before FieldValues.Load reads them.
        MyBase.FieldMappings = VendorWithoutMonitoringReportListItemMapping.GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        mVendorId = ""
        mVendorName = ""
        mVisitType = ""
        mLastVisitDate = Date.MinValue
        mVisitReason = ""
        mSanctionPoints = 0
        mViolationDescription = ""
        mMonitoringVisitId = 0
        ' The reset order differs from the declaration order, but each of the ten fields is
        ' covered.
        mStaffName = ""
        mStartDate = Date.MinValue
    End Sub

    'The Verify method actually doesn't do anything.  It's just required by the base class.
    Public Overrides Sub Verify()

    End Sub
End Class
