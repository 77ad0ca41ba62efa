' Row of a vendor-by-county report, built on the vendor address report row and adding
' municipality, peer group, county, redeemed amount and month of redemption, each held in a
' private field behind a plain property. The constructor calls InitObject after the base
' constructor. InitObject loads this type's field mappings into the base field values and resets
' every added field.
Imports DRALENIA.BPDS.Base

Public Class VendorByCountyListItem : Inherits VendorAddressReportListItem

#Region " interface "

    Private mMunicipalityId As String
    Private mMunicipalityName As String
    Private mPeerGroup As String
    Private mCountyCd As String
    Private mCountyName As String
    Private mAmountOfFIRedeemed As Decimal
    Private mMonthOfRedemption As String

    Public Property MunicipalityName() As String
        Get
            Return Me.mMunicipalityName
        End Get
        Set(ByVal Value As String)
            Me.mMunicipalityName = Value
        End Set
    End Property

    Public Property MunicipalityId() As String
        Get
            Return Me.mMunicipalityId
        End Get
        Set(ByVal Value As String)
            Me.mMunicipalityId = Value
        End Set
    End Property

    Public Property PeerGroup() As String
        Get
            Return Me.mPeerGroup
        End Get
        Set(ByVal Value As String)
            Me.mPeerGroup = Value
        End Set
    End Property

    Public Property CountyCd() As String
        Get
            Return Me.mCountyCd
        End Get
        Set(ByVal Value As String)
            Me.mCountyCd = Value
        End Set
    End Property

    Public Property CountyName() As String
        Get
            Return Me.mCountyName
        End Get
        Set(ByVal Value As String)
            Me.mCountyName = Value
        End Set
    End Property

    Public Property AmountOfFIRedeemed() As Decimal
        Get
            Return Me.mAmountOfFIRedeemed
        End Get
        Set(ByVal Value As Decimal)
            Me.mAmountOfFIRedeemed = Value
        End Set
    End Property

    '*** CHG0025529 ***
    Public Property MonthOfRedemption() As String
        Get
            Return Me.mMonthOfRedemption
        End Get
        Set(ByVal Value As String)
            Me.mMonthOfRedemption = Value
        End Set
    End Property

#End Region

#Region " public methods "

    ''' <summary>
    ''' InitObject runs only after MyBase.New has finished, so the base state exists before the
    ''' mappings replace it.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        InitObject()

    End Sub

#End Region

#Region " private methods "

    Protected Overrides Sub InitObject()

        ' The mappings must be assigned first, because FieldValues.Load takes them as its
        ' argument.
        MyBase.FieldMappings = Mapping.VendorByCountyListItemMapping.GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        Me.mMunicipalityId = ""
        Me.mMunicipalityName = ""
        Me.mPeerGroup = ""
        Me.mCountyCd = ""
        Me.mCountyName = ""
        ' Nothing assigned to a Decimal gives its default value, 0.
        Me.mAmountOfFIRedeemed = Nothing
        '*** CHG0025529 ***
        Me.mMonthOfRedemption = ""

    End Sub

    ''' <summary>
    ''' Overridden with an empty body, so verifying this row type performs no checks.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
