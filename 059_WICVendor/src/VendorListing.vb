' Holds one summary row for a vendor as a BusinessObject: id, peer group, name, physical address,
' current status, and reinstate and termination dates. Because the dates are value types, an unset
' date is DateTime.MinValue, which InitObject assigns by setting them to Nothing. The two AsString
' properties rely on that value: they return an empty string for it and MM/dd/yyyy text otherwise.
' InitObject assigns no FieldMappings here, and Verify checks nothing.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class VendorListing
    Inherits BusinessObject

#Region "Member Variables"

    Private mVendorId As String
    ''' <summary>
    ''' Numeric peer group, reset to 0 by InitObject, so 0 also stands for a listing whose group was
    ''' never set.
    ''' </summary>
    Private mPeergroup As Integer
    Private mVendorName As String
    Private mPhysicalAddress1 As String
    Private mPhysicalCity As String
    Private mPhysicalStateCode As String
    Private mPhysicalZipCode As String
    Private mCurrentStatus As String
    ''' <summary>
    ''' Date cannot hold null, so "no reinstate date" is stored as DateTime.MinValue and detected by
    ''' ReInstateDateAsString.
    ''' </summary>
    Private mReinstateDate As Date
    Private mTerminationDate As Date

#End Region

#Region "Properties"

    Public Property VendorId() As String
        Get

            Return mVendorId
        End Get
        Set(ByVal Value As String)

            mVendorId = Value
        End Set
    End Property

    Public Property Peergroup() As Integer
        Get

            Return Me.mPeergroup
        End Get
        Set(ByVal Value As Integer)

            Me.mPeergroup = Value
        End Set
    End Property

    Public Property VendorName() As String
        Get

            Return Me.mVendorName
        End Get
        Set(ByVal Value As String)

            Me.mVendorName = Value
        End Set
    End Property
    Public Property PhysicalAddress1() As String
        Get

            Return Me.mPhysicalAddress1
        End Get
        Set(ByVal Value As String)

            Me.mPhysicalAddress1 = Value
        End Set
    End Property
    Public Property PhysicalCity() As String
        Get

            Return Me.mPhysicalCity
        End Get
        Set(ByVal Value As String)

            Me.mPhysicalCity = Value
        End Set
    End Property
    Public Property PhysicalStateCode() As String
        Get

            Return Me.mPhysicalStateCode
        End Get
        Set(ByVal Value As String)

            Me.mPhysicalStateCode = Value
        End Set
    End Property
    Public Property PhysicalZipCode() As String
        Get

            Return Me.mPhysicalZipCode
        End Get
        Set(ByVal Value As String)

            Me.mPhysicalZipCode = Value
        End Set
    End Property
    Public Property CurrentStatus() As String
        Get

            Return Me.mCurrentStatus
        End Get
        Set(ByVal Value As String)

            Me.mCurrentStatus = Value
        End Set
    End Property

    Public Property ReinstateDate() As Date
        Get
            Return mReinstateDate
        End Get
        Set(ByVal Value As Date)
            mReinstateDate = Value
        End Set
    End Property

    Public Property TerminationDate() As Date
        Get
            Return mTerminationDate
        End Get
        Set(ByVal Value As Date)
            mTerminationDate = Value
        End Set
    End Property

    Public ReadOnly Property ReInstateDateAsString() As String
        Get
            ' New DateTime() equals DateTime.MinValue, the value InitObject leaves in place, so a
            ' never-set date shows as blank instead of 01/01/0001.
            If mReinstateDate = New DateTime() Then
                Return String.Empty
            End If
            ' The month comes first and both month and day are zero-padded to two digits. The "/"
            ' in a custom format is replaced by the current culture's date separator, so the
            ' printed separator can vary.
            Return mReinstateDate.ToString("MM/dd/yyyy")
        End Get
    End Property

    Public ReadOnly Property TerminationDateAsString() As String
        Get
            ' Same MinValue test as ReInstateDateAsString: an unset termination date yields an
            ' empty string.
            If mTerminationDate = New DateTime() Then
                Return String.Empty
            End If
            Return mTerminationDate.ToString("MM/dd/yyyy")
        End Get
    End Property

#End Region

#Region "Base Overrides"
    ''' <summary>
    ''' The string fields become empty strings, Peergroup becomes 0, and both dates become
    ''' DateTime.MinValue, which the AsString properties turn into blanks.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.mVendorId = ""
        Me.mPeergroup = 0
        Me.mVendorName = ""
        Me.mPhysicalAddress1 = ""
        Me.mPhysicalCity = ""
        Me.mPhysicalStateCode = ""
        Me.mPhysicalZipCode = ""
        Me.mCurrentStatus = ""
        Me.mReinstateDate = Nothing
        Me.mTerminationDate = Nothing


    End Sub

    ''' <summary>
    ''' Empty override, so a listing passes verification whatever its field values are.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
#End Region

End Class
