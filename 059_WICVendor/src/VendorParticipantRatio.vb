''' <summary>
''' Typed collection of participant counts per store.
''' </summary>
Public Class VendorParticipantRatios
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' DirectCast throws InvalidCastException unless the element is a VendorParticipantRatio or
    ''' derives from it.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As VendorParticipantRatio
        Get
            Return DirectCast(MyBase.Item(index), VendorParticipantRatio)
        End Get
        Set(ByVal Value As VendorParticipantRatio)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class

''' <summary>
''' Participant count for one store, with its zip, city and county and a redemption date.
''' </summary>
Public Class VendorParticipantRatio
    Inherits DRALENIA.BPDS.BusinessObject

    Private mZip As String
    ''' <summary>
    ''' the name of the zip code where the vendor is located.
    ''' </summary>
    Public Property Zip() As String
        Get
            Return mZip
        End Get
        Set(ByVal Value As String)
            mZip = Value
        End Set
    End Property

    Private mVendor As String
    ''' <summary>
    ''' the name of the vendor who redeemed.
    ''' </summary>
    Public Property Vendor() As String
        Get
            Return mVendor
        End Get
        Set(ByVal Value As String)
            mVendor = Value
        End Set
    End Property

    ''' <summary>
    ''' Held as text, not a number. Parse it before summing or sorting, because as strings "10"
    ''' sorts before "9".
    ''' </summary>
    Private mParticipantCount As String
    ''' <summary>
    ''' the total number of unique participants per vendor
    ''' </summary>
    Public Property ParticipantCount() As String
        Get
            Return mParticipantCount
        End Get
        Set(ByVal Value As String)
            mParticipantCount = Value
        End Set
    End Property

    Private mVendorId As String
    ''' <summary>
    ''' the associated Vendor so we can find it in the database.
    ''' </summary>
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Private mCity As String
    ''' <summary>
    ''' the name of the city that the vendor is located in.
    ''' </summary>
    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal Value As String)
            mCity = Value
        End Set
    End Property

    ''' <summary>
    ''' Also held as text, so callers must parse it. "" means no date was set.
    ''' </summary>
    Private mRedemptionDate As String
    ''' <summary>
    ''' the date of the redemption  .
    ''' </summary>
    Public Property RedemptionDate() As String
        Get
            Return mRedemptionDate
        End Get
        Set(ByVal Value As String)
            mRedemptionDate = Value
        End Set
    End Property


    Private mCounty As String
    ''' <summary>
    '''returns the name of the county where vendor is located
    ''' </summary>
    Public Property County() As String
        Get
            Return mCounty
        End Get
        Set(ByVal Value As String)
            mCounty = Value
        End Set
    End Property


#Region " Base Overrides "

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Every field starts as "" rather than Nothing.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.mZip = ""
        Me.mVendor = ""
        Me.mParticipantCount = ""
        Me.mVendorId = ""
        Me.mCity = ""
        Me.mRedemptionDate = ""
        Me.mCounty = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region
End Class
