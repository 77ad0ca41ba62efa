' Carries one row of consignment figures for a product. It extends InventoryReportBase, inheriting
' the manufacturer, brand and subclass text fields, and adds the product id, consigned date and
' units, units on hand, and agency and service-site ids and names. The constructor runs
' InitObject, which takes a fresh mapping set from BFInventoryConsignedReportListItemMapping and
' passes it to FieldValues.Load. That mapping lists the seven inherited properties and the eight
' declared here under the same names, so a property added here also needs an entry there.
#Region " Imports "

Imports WIC.Inventory.Mapping
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.Base


#End Region

Namespace WIC.Inventory
#Region " Code "

#Region " Information Class "

''' <summary>
''' Verify has an empty body, so this class imposes no rule of its own on its values. Every setter
''' stores what it is given, with no range or null check.
''' </summary>
Public Class BFInventoryConsignedReportListItem
    Inherits InventoryReportBase

#Region " Properties "

    Private mProductId As Integer
    Public Property ProductId() As Integer
        Get
            Return Me.mProductId
        End Get
        Set(ByVal value As Integer)
            Me.mProductId = value
        End Set
    End Property

    Private mConsignedDate As Date
    Public Property ConsignedDate() As Date
        Get
            Return Me.mConsignedDate
        End Get
        Set(ByVal value As Date)
            Me.mConsignedDate = value
        End Set
    End Property

    Private mConsignedUnits As Integer
    Public Property ConsignedUnits() As Integer
        Get
            Return Me.mConsignedUnits
        End Get
        Set(ByVal value As Integer)
            Me.mConsignedUnits = value
        End Set
    End Property

    Private mUnitsOnHand As Integer
    Public Property UnitsOnHand() As Integer
        Get
            Return Me.mUnitsOnHand
        End Get
        Set(ByVal value As Integer)
            Me.mUnitsOnHand = value
        End Set
    End Property

    Private mAgencyName As String
    Public Property AgencyName() As String
        Get
            Return Me.mAgencyName
        End Get
        Set(ByVal value As String)
            Me.mAgencyName = value
        End Set
    End Property

    Private mAgencyId As String
    Public Property AgencyId() As String
        Get
            Return Me.mAgencyId
        End Get
        Set(ByVal value As String)
            Me.mAgencyId = value
        End Set
    End Property

    Private mServiceSiteName As String
    Public Property ServiceSiteName() As String
        Get
            Return Me.mServiceSiteName
        End Get
        Set(ByVal value As String)
            Me.mServiceSiteName = value
        End Set
    End Property

    Private mServiceSiteId As String
    Public Property ServiceSiteId() As String
        Get
            Return Me.mServiceSiteId
        End Get
        Set(ByVal value As String)
            Me.mServiceSiteId = value
        End Set
    End Property

#End Region

#Region " Constructors "

    ''' <summary>
    ''' InitObject is overridable, so this call runs the override in this class, and the mappings
    ''' are in place as soon as New returns.
    ''' </summary>
    Public Sub New()
        Me.InitObject()
    End Sub

#End Region

#Region " Overridden methods "

    ''' <summary>
    ''' Initialize an instance
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' FieldMappings is assigned before FieldValues.Load reads it; if the two lines were
        ' reversed, Load would receive whatever FieldMappings held before. Unlike several sibling
        ' classes, this override sets no backing field after loading.
        Me.FieldMappings = BFInventoryConsignedReportListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
    End Sub

    ''' <summary>
    ''' Verify that this object is able to be saved against the DB
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

#End Region

#End Region
End Namespace
