''' <summary>
''' The agency, service site and product fields that the breastfeeding inventory list items
''' share. The fields are Protected so the list items' InitObject can reset them directly.
''' </summary>
Public MustInherit Class BFInventoryListItemBase
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Agency and service site each come as an id and a display name. All four are strings.
    ''' </summary>
    Protected mAgencyId As String
    Protected mAgencyName As String
    Protected mServiceSiteId As String
    Protected mServiceSiteName As String
    ''' <summary>
    ''' Product description fields, all text. This class declares no InitObject, so a subclass must
    ''' reset each field itself, or the field stays Nothing rather than "" after creation.
    ''' </summary>
    Protected mProductClass As String
    Protected mProductSubClass As String
    Protected mManufacturerName As String
    Protected mBrand As String
    ''' <summary>
    ''' The only Integer field in this class, paired with the text field BrandType. When a subclass
    ''' resets it, it becomes 0, not an empty string.
    ''' </summary>
    Protected mBrandTypeId As Integer
    Protected mBrandType As String
    ''' <summary>
    ''' Like the other string fields here, these two hold whatever a subclass or caller stores,
    ''' because the base gives them no starting value of its own.
    ''' </summary>
    Protected mProductSubClassUse As String
    Protected mProductSubClassType As String

    ''' <summary>
    ''' Every property here is a plain get and set pair with no checks, so any value, including
    ''' Nothing, is stored as given. These are the values the subclasses' InitObject methods
    ''' overwrite.
    ''' </summary>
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

    Public Property ProductClass() As String
        Get
            Return mProductClass
        End Get
        Set(ByVal Value As String)
            mProductClass = Value
        End Set
    End Property

    Public Property ProductSubClass() As String
        Get
            Return mProductSubClass
        End Get
        Set(ByVal Value As String)
            mProductSubClass = Value
        End Set
    End Property

    Public Property ManufacturerName() As String
        Get
            Return mManufacturerName
        End Get
        Set(ByVal Value As String)
            mManufacturerName = Value
        End Set
    End Property

    Public Property Brand() As String
        Get
            Return mBrand
        End Get
        Set(ByVal Value As String)
            mBrand = Value
        End Set
    End Property

    Public Property BrandTypeId() As Integer
        Get
            Return mBrandTypeId
        End Get
        Set(ByVal Value As Integer)
            mBrandTypeId = Value
        End Set
    End Property

    Public Property BrandType() As String
        Get
            Return mBrandType
        End Get
        Set(ByVal Value As String)
            mBrandType = Value
        End Set
    End Property

    Public Property ProductSubClassUse() As String
        Get
            Return mProductSubClassUse
        End Get
        Set(ByVal Value As String)
            mProductSubClassUse = Value
        End Set
    End Property

    Public Property ProductSubClassType() As String
        Get
            Return mProductSubClassType
        End Get
        Set(ByVal Value As String)
            mProductSubClassType = Value
        End Set
    End Property

End Class 'BFInventoryListItemBase
