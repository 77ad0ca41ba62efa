' Holds one row of a violation summary: vendor and agency IDs and names, sanction points, the
' violation's description, and its assigned and expiry dates. ViolationSummaryListItems is a typed
' list of such rows. When an item is constructed, it fills its field mappings from
' Mapping.ViolationSummaryListItemMapping and then resets every field to an empty or zero default.
Option Strict On
Option Explicit On

Imports DRALENIA.BPDS
Imports WIC.Common


Public Class ViolationSummaryListItem
    Inherits BusinessObject
#Region "Public Members"

    ''' <summary>
    ''' Backing fields for the public properties below, which read and write them with no checks or
    ''' conversion.
    ''' </summary>
    Private mVendorId As String
    Private mAgencyId As String
    Private mAgencyName As String
    Private mVendorName As String
    Private mSanctionPoints As Int32
    Private mViolationDescription As String
    Private mAssignedDate As Date
    Private mExpireDate As Date

#End Region

#Region "Public Properties"

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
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

    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get
        Set(ByVal Value As String)
            mVendorName = Value
        End Set
    End Property

    Public Property SanctionPoints() As Int32
        Get
            Return mSanctionPoints
        End Get
        Set(ByVal Value As Int32)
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

    Public Property AssignedDate() As Date
        Get
            Return mAssignedDate
        End Get
        Set(ByVal Value As Date)
            mAssignedDate = Value
        End Set
    End Property

    Public Property ExpireDate() As Date
        Get
            Return mExpireDate
        End Get
        Set(ByVal Value As Date)
            mExpireDate = Value
        End Set
    End Property

#End Region

#Region "Public Methods"

    Sub New()
        MyBase.New()
        Call InitObject()
    End Sub

    ''' <summary>
    ''' Runs from the constructor after the base is built. The mappings must be assigned before
    ''' FieldValues.Load reads them. The fields are then reset to empty strings, zero points and the
    ''' default Date value.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.ViolationSummaryListItemMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mVendorId = ""
        mAgencyId = ""
        mAgencyName = ""
        mVendorName = ""
        mSanctionPoints = 0
        mViolationDescription = ""
        mAssignedDate = Nothing
        mExpireDate = Nothing
    End Sub

    ''' <summary>
    ''' Left empty, so this type adds no validation of its own and any combination of values passes.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class ViolationSummaryListItems
    Inherits BusinessObjectCollection
    ''' <summary>
    ''' Casts the base collection's item to ViolationSummaryListItem, so if an element of another
    ''' type is stored there, the getter throws InvalidCastException.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As ViolationSummaryListItem
        Get
            Return CType(MyBase.Item(index), ViolationSummaryListItem)
        End Get
        Set(ByVal Value As ViolationSummaryListItem)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
