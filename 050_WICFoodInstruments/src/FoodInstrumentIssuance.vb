''' <summary>
''' Carries one participant's issuance: name parts, a compliance buy flag with its ID, a vendor ID
''' and the food instrument sets issued. InitObject and Verify are empty, so fields start at .NET
''' defaults (Nothing for strings and the sets, False for the flag, zero for the ID) and no rules
''' are checked.
''' </summary>
Public Class FoodInstrumentIssuance
    Inherits DRALENIA.BPDS.BusinessObject

    Private mFirstName As String
    Private mLastName As String
    Private mMI As String
    Private mIsComplianceBuy As Boolean
    Private mComplianceBuyId As Integer
    Private mVendorId As String
    ''' <summary>
    ''' Stays Nothing until a caller assigns a FoodInstrumentSets, since neither the declaration nor
    ''' InitObject creates one; a For Each over it, as in HasDirectShipItems on the list, needs it
    ''' set.
    ''' </summary>
    Private mFoodInstrumentSets As FoodInstrumentSets
#Region "          PUBLIC PROPERTIES                       "

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    Public Property MI() As String
        Get
            Return mMI
        End Get
        Set(ByVal Value As String)
            mMI = Value
        End Set
    End Property

    Public Property IsComplianceBuy() As Boolean
        Get
            Return mIsComplianceBuy
        End Get
        Set(ByVal Value As Boolean)
            mIsComplianceBuy = Value
        End Set
    End Property

    Public Property ComplianceBuyId() As Integer
        Get
            Return mComplianceBuyId
        End Get
        Set(ByVal Value As Integer)
            mComplianceBuyId = Value
        End Set
    End Property

    Public Property VendorID() As String
        Get
            ' VB names are case-insensitive, so mVendorID here is the mVendorId field.
            Return mVendorID
        End Get
        Set(ByVal Value As String)
            mVendorID = Value
        End Set
    End Property

    Public Property FoodInstrumentSets() As FoodInstrumentSets
        Get
            Return mFoodInstrumentSets
        End Get
        Set(ByVal Value As FoodInstrumentSets)
            mFoodInstrumentSets = Value
        End Set
    End Property

#End Region

    Protected Overrides Sub InitObject()

    End Sub

    Public Overrides Sub Verify()

    End Sub
End Class
