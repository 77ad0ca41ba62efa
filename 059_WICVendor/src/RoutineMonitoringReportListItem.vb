Option Strict On
Option Explicit On
Imports DRALENIA.BPDS
Imports DataRow = System.Data.DataRow

''' <summary>
''' Routine Monitoring Report List Item
''' </summary>	
Public Class RoutineMonitoringReportListItem
    Inherits VendorAddressReportListItem

#Region "  Class Member Declarations   "

    ''' <summary>
    ''' These columns are added on top of the address columns inherited from
    ''' VendorAddressReportListItem. They are filled through the mappings set in InitObject.
    ''' </summary>
    Private mStaff As String
    Private mIsPrimaryAgency As Boolean
    Private mAgencyName As String
    ''' <summary>
    ''' CurrentStatus is not reset in InitObject, so it stays Nothing until assigned, while Staff
    ''' and AgencyName start as "".
    ''' </summary>
    Private mCurrentStatus As String

#End Region

    Public Property CurrentStatus() As String
        Get
            Return mCurrentStatus
        End Get
        Set(ByVal Value As String)
            mCurrentStatus = Value
        End Set
    End Property

    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property

    Public Property Staff() As String
        Get
            Return mStaff
        End Get
        Set(ByVal Value As String)
            mStaff = Value
        End Set
    End Property

    Public Property IsPrimaryAgency() As Boolean
        Get
            Return mIsPrimaryAgency
        End Get
        Set(ByVal Value As Boolean)
            mIsPrimaryAgency = Value
        End Set
    End Property

#Region " Class initialization Methods"

    ''' <summary>
    '''     Initializes class members to default values.
    ''' </summary>
    ''' <remarks>
    '''     Setup default values for any object members whose default
    '''     value is other than zero or null.
    ''' </remarks>
    Public Sub New()

    End Sub

    ''' <summary>
    '''     Initializes local members of the class.
    ''' </summary>
    ''' <remarks>
    '''     Object members should be loaded from FieldValues object when
    '''     loaded from a data reader or specific field. Collections should
    '''     be loaded and initialized here.
    ''' </remarks>
    Protected Overrides Sub InitObject()

        ' Assign the mappings before FieldValues.Load, because Load is handed
        ' MyBase.FieldMappings. Reversing the two lines would load against whatever mappings the
        ' base held before.
        MyBase.FieldMappings = WIC.Vendor.Mapping.RoutineMonitoringReportListItemMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        'Set object members to default values.
        mStaff = "" 'Assign the value as needed.
        ' Starts as False, so a row counts as not primary until something sets the flag.
        mIsPrimaryAgency = False 'Assign the value as needed.
        mAgencyName = "" 'Assign the value as needed.

    End Sub

#End Region
    ''' <summary>
    '''     Validates the contents of all object fields.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
''' Collection of Routine Monitoring Report List Item
''' </summary>
Public Class RoutineMonitoringReportListItems
    Inherits BusinessObjectCollection

    Public Overloads Default Property Item(ByVal index As Integer) As RoutineMonitoringReportListItem
        Get
            ' CType throws InvalidCastException if the stored item is not a
            ' RoutineMonitoringReportListItem.
            Return CType(MyBase.Item(index), RoutineMonitoringReportListItem)
        End Get
        Set(ByVal Value As RoutineMonitoringReportListItem)
            ' The setter accepts Nothing; the getter then returns Nothing for that index.
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
