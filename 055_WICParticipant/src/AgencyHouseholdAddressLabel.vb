' Extends the household address label with seven agency text fields, each exposed through a
' read-write property backed by a protected field of the same name. The InitObject override blanks
' these fields. The Verify override is empty, so no checks run for this label type.
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' Adds agency fields to a household label. The fields are Protected so subclasses can fill
''' them directly.
''' </summary>
Public Class AgencyHouseholdAddressLabel
    Inherits HouseholdAddressLabel

#Region " Member Variables "

    ''' <summary>
    ''' These fields hold Nothing until InitObject assigns them; the constructor below does not call
    ''' it itself.
    ''' </summary>
    Protected mAgencyId As String
    Protected mAgencyName As String
    Protected mAgencyAddress As String
    Protected mAgencyCity As String
    Protected mAgencyZip As String
    Protected mAgencyTelephone As String
    Protected mAgencyState As String

#End Region

#Region " Properties "

    Public Property AgencyId() As String
        Get
            ' Assigning to the property name returns the value just as Return does in the other
            ' getters.
            AgencyId = mAgencyId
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

    Public Property AgencyAddress() As String
        Get
            Return mAgencyAddress
        End Get
        Set(ByVal Value As String)
            mAgencyAddress = Value
        End Set
    End Property

    Public Property AgencyCity() As String
        Get
            Return mAgencyCity
        End Get
        Set(ByVal Value As String)
            mAgencyCity = Value
        End Set
    End Property

    Public Property AgencyZip() As String
        Get
            Return mAgencyZip
        End Get
        Set(ByVal Value As String)
            mAgencyZip = Value
        End Set
    End Property

    Public Property AgencyTelephone() As String
        Get
            Return mAgencyTelephone
        End Get
        Set(ByVal Value As String)
            mAgencyTelephone = Value
        End Set
    End Property

    Public Property AgencyState() As String
        Get
            Return mAgencyState
        End Get
        Set(ByVal Value As String)
            mAgencyState = Value
        End Set
    End Property

#End Region


#Region " Methods "
    ''' <summary>
    ''' The constructor adds no setup of its own; anything done at construction comes from the base
    ''' class constructor.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Resets only the agency fields to empty strings. MyBase.InitObject is not called here,
    ''' and no field mappings are set.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' After this step every agency getter returns an empty string rather than Nothing.
        mAgencyId = ""
        mAgencyName = ""
        mAgencyAddress = ""
        mAgencyCity = ""
        mAgencyZip = ""
        mAgencyTelephone = ""
        mAgencyState = ""
    End Sub

    ''' <summary>
    ''' The base Verify is neither called nor replaced with checks, so agency values are accepted
    ''' exactly as set.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
