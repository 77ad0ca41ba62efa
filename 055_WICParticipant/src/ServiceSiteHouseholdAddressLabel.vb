' Extends HouseholdAddressLabel with a service site's street address, city, state, zip and
' telephone, each held as a string in a private field. InitObject overrides the base hook to reset
' those fields, and Verify is overridden without adding any checks.
Option Strict On
Option Explicit On
Option Infer Off

Public Class ServiceSiteHouseholdAddressLabel
    Inherits HouseholdAddressLabel


#Region "Custom Properties  Methods"

    ''' <summary>
    ''' Each property reads and writes its backing field directly, with no trimming or validation,
    ''' so callers can store any string, including Nothing.
    ''' </summary>
    Public Property ServiceSiteAddress() As String
        Get
            Return mServiceSiteAddress
        End Get
        Set(ByVal value As String)
            mServiceSiteAddress = value
        End Set
    End Property

    Public Property ServiceSiteCity() As String
        Get
            Return mServiceSiteCity
        End Get
        Set(ByVal value As String)
            mServiceSiteCity = value
        End Set
    End Property

    Public Property ServiceSiteZip() As String
        Get
            Return mServiceSiteZip
        End Get
        Set(ByVal value As String)
            mServiceSiteZip = value
        End Set
    End Property

    Public Property ServiceSiteState() As String
        Get
            Return mServiceSiteState
        End Get
        Set(ByVal value As String)
            mServiceSiteState = value
        End Set
    End Property

    Public Property ServiceSiteTelephone() As String
        Get
            Return mServiceSiteTelephone
        End Get
        Set(ByVal value As String)
            mServiceSiteTelephone = value
        End Set
    End Property

#Region "Local Variables"
    Private mServiceSiteId As String
    Private mServiceSiteAddress As String
    Private mServiceSiteCity As String
    Private mServiceSiteZip As String
    Private mServiceSiteState As String
    Private mServiceSiteTelephone As String

#End Region

#End Region

#Region "Initialization/Finalization"


    ''' <summary>
    ''' Sets every service-site field to an empty string, so the getters return empty text rather
    ''' than Nothing until a value is assigned.
    ''' </summary>
    Protected Overrides Sub InitObject()
        mServiceSiteId = ""
        mServiceSiteAddress = ""
        mServiceSiteCity = ""
        mServiceSiteZip = ""
        mServiceSiteState = ""
        mServiceSiteTelephone = ""

    End Sub


#End Region

#Region "Methods"
    ''' <summary>
    ''' The body is empty, so the service-site fields are not checked here.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

#Region "Internal Helper Methods"
#End Region

End Class
