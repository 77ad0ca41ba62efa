''' <summary>
''' One vendor on the annual training roster, with its store address and its agency or service site.
''' </summary>
Public Class AnnualTrainingRosterItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' Every field of this item is a string, including the ids and the zip code, and each starts as
    ''' String.Empty in InitObject.
    ''' </summary>
    Private mVendorId As String
    Private mAgencyId As String
    Private mVendorName As String
    ''' <summary>
    ''' The store's physical address is held as two street lines, a city and a zip code;
    ''' PhysicalAddress2 stays empty unless a value is set.
    ''' </summary>
    Private mPhysicalAddress1 As String
    Private mPhysicalAddress2 As String
    Private mPhysicalCity As String
    Private mPhysicalZipCode As String
    Private mAgencyName As String
    ''' <summary>
    ''' As with the other fields, nothing here restricts the length or format of StateCode.
    ''' </summary>
    Private mStateCode As String
    ''' <summary>
    ''' ServiceSiteId and ServiceSiteName are independent of AgencyId, and no code here keeps them
    ''' consistent with each other.
    ''' </summary>
    Private mServiceSiteId As String
    Private mServiceSiteName As String
#End Region

#Region " Public Properties "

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

    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get
        Set(ByVal Value As String)
            mVendorName = Value
        End Set
    End Property

    Public Property PhysicalAddress1() As String
        Get
            Return mPhysicalAddress1
        End Get
        Set(ByVal Value As String)
            mPhysicalAddress1 = Value
        End Set
    End Property

    Public Property PhysicalAddress2() As String
        Get
            Return mPhysicalAddress2
        End Get
        Set(ByVal Value As String)
            mPhysicalAddress2 = Value
        End Set
    End Property

    Public Property PhysicalCity() As String
        Get
            Return mPhysicalCity
        End Get
        Set(ByVal Value As String)
            mPhysicalCity = Value
        End Set
    End Property

    Public Property PhysicalZipCode() As String
        Get
            Return mPhysicalZipCode
        End Get
        Set(ByVal Value As String)
            mPhysicalZipCode = Value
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

    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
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

#End Region

#Region " Object Constructor "

    Protected Overrides Sub InitObject()
        ' The mappings come from AnnualTrainingRosterItemMapping and are set before
        ' FieldValues.Load, which is given them as its argument.
        FieldMappings = Mapping.AnnualTrainingRosterItemMapping.GetMappings
        FieldValues.Load(FieldMappings)

        ' Resetting to String.Empty rather than leaving Nothing means the string members can be
        ' read, trimmed or concatenated without a null check until something assigns Nothing.
        mVendorId = String.Empty
        mAgencyId = String.Empty
        mVendorName = String.Empty
        mPhysicalAddress1 = String.Empty
        mPhysicalAddress2 = String.Empty
        mPhysicalCity = String.Empty
        mPhysicalZipCode = String.Empty
        mAgencyName = String.Empty
        mStateCode = String.Empty
        mServiceSiteId = String.Empty
        mServiceSiteName = String.Empty
    End Sub

    ''' <summary>
    ''' Verify does nothing, so a roster item with every field empty is accepted.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
