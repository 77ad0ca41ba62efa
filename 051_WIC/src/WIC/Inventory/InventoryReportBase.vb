' Base for the inventory report items. It holds seven text properties they share, manufacturer
' name, brand, brand type and four subclass fields, kept in Protected fields so that subclasses
' can set them directly. Its constructor, InitObject and Verify do nothing, so each subclass must
' load its own mappings.
Namespace WIC.Inventory
Public Class InventoryReportBase
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Protected so that subclasses can reset it. InventoryReportListItem sets ManufacturerName
    ''' through the property instead, with the same result.
    ''' </summary>
    Protected mManufacturerName As String
    Public Property ManufacturerName() As String
        Get
            Return Me.mManufacturerName
        End Get
        Set(ByVal value As String)
            Me.mManufacturerName = value
        End Set
    End Property

    Protected mBrand As String
    Public Property Brand() As String
        Get
            Return Me.mBrand
        End Get
        Set(ByVal value As String)
            Me.mBrand = value
        End Set
    End Property

    Protected mBrandType As String
    Public Property BrandType() As String
        Get
            Return Me.mBrandType
        End Get
        Set(ByVal value As String)
            Me.mBrandType = value
        End Set
    End Property

    Protected mSubClassUseCode As String
    Public Property SubClassUseCode() As String
        Get
            Return Me.mSubClassUseCode
        End Get
        Set(ByVal value As String)
            Me.mSubClassUseCode = value
        End Set
    End Property

    Protected mSubClassUseType As String
    Public Property SubClassUseType() As String
        Get
            Return Me.mSubClassUseType
        End Get
        Set(ByVal value As String)
            Me.mSubClassUseType = value
        End Set
    End Property

    Protected mSubClassUseDescription As String
    Public Property SubClassUseDescription() As String
        Get
            Return Me.mSubClassUseDescription
        End Get
        Set(ByVal value As String)
            Me.mSubClassUseDescription = value
        End Set
    End Property

    Protected mSubClassTypeDescription As String
    Public Property SubClassTypeDescription() As String
        Get
            Return Me.mSubClassTypeDescription
        End Get
        Set(ByVal value As String)
            Me.mSubClassTypeDescription = value
        End Set
    End Property

    ''' <summary>
    ''' A .NET custom format: two-digit month and day and a four-digit year. Each slash becomes the
    ''' current culture's date separator unless it is escaped.
    ''' </summary>
    Protected Const StandardDateFormat As String = "MM/dd/yyyy"

#Region " Constructors "

    ''' <summary>
    ''' Does not call InitObject; each derived constructor calls it, reaching its own override.
    ''' </summary>
    Public Sub New()

    End Sub

#End Region

    Protected Overrides Sub InitObject()

    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class
End Namespace
