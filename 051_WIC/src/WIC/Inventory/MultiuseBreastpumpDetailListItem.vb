' Holds one row of a multi-use breast pump detail report: the pump id, two status strings, and the
' service site and agency the pump is tied to, all kept as strings. The constructor runs the base
' constructor and then InitObject. InitObject loads this type's field mappings into FieldValues
' and blanks the row's strings. MultiuseBreastpumpDetailListItems is the matching collection and
' returns its elements cast to this row type.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.Inventory.Mapping

Namespace WIC.Inventory

    Public Class MultiuseBreastpumpDetailListItem
        Inherits InventoryReportBase

#Region "Class Variables"
        ''' <summary>
        ''' After InitObject, each backing field here holds an empty string rather than Nothing,
        ''' unless a caller later passes Nothing to a setter.
        ''' </summary>
        Private mBreastPumpId As String
        Private mStatus As String
        Private mInventoryStatus As String
        Private mServiceSiteId As String
        Private mServiceSiteName As String
        Private mAgencyId As String
        Private mAgencyName As String
#End Region

#Region "Public Properties"
        Public Property BreastPumpId() As String
            Get
                Return mBreastPumpId
            End Get
            Set(ByVal Value As String)
                mBreastPumpId = Value
            End Set
        End Property

        Public Property Status() As String
            Get
                Return mStatus
            End Get
            Set(ByVal Value As String)
                mStatus = Value
            End Set
        End Property

        Public Property InventoryStatus() As String
            Get
                Return mInventoryStatus
            End Get
            Set(ByVal Value As String)
                mInventoryStatus = Value
            End Set
        End Property

        Public Property ServiceSiteId() As String
            Get
                Return mServiceSiteId
            End Get
            Set(ByVal Value As String)
                mServiceSiteId = Value
            End Set
        End Property

        Public Property ServiceSiteName() As String
            Get
                Return mServiceSiteName
            End Get
            Set(ByVal Value As String)
                mServiceSiteName = Value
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
#End Region

#Region "Constructors"
        Public Sub New()
            MyBase.New()
            InitObject()
        End Sub
#End Region


#Region "Methods"
        Protected Overrides Sub InitObject()
            ' FieldMappings has to be assigned before FieldValues.Load, because Load is handed the
            ' value set on this line.
            FieldMappings = MultiuseBreastpumpDetailListItemMapping.GetMappings()
            FieldValues.Load(FieldMappings)
            mServiceSiteId = ""
            mServiceSiteName = ""
            mAgencyId = ""
            mAgencyName = ""
            ' mBrand through mManufacturerName are not declared in this class, so they are reached
            ' through InventoryReportBase. They are reset here so that a new row holds blanks
            ' rather than Nothing.
            mBrand = ""
            mBrandType = ""
            mSubClassUseCode = ""
            mSubClassUseType = ""
            mManufacturerName = ""
            ' These three are reset through their property setters rather than their fields. The
            ' setters only store the value, so the result is the same empty string.
            BreastPumpId = ""
            Status = ""
            InventoryStatus = ""
        End Sub

        Public Overrides Sub Verify()
            'Do nothing
        End Sub
#End Region

    End Class

    Public Class MultiuseBreastpumpDetailListItems
        Inherits BusinessObjectCollection

        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As MultiuseBreastpumpDetailListItem
            Get

                ' Shadows hides the base Item only for references typed as this collection, so a
                ' BusinessObjectCollection reference uses the base indexer and skips this cast.
                ' CType throws InvalidCastException if a stored element is not this row type.
                Return CType(MyBase.Item(index), MultiuseBreastpumpDetailListItem)

            End Get
        End Property

    End Class
End Namespace
