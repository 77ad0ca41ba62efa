''' <summary>
''' Clinic location selection form whose state is set and read by its caller. The caller supplies
''' Locations and the last used agency and clinic ids, and reads the chosen location back through
''' SelectedLocation. Each property simply stores or returns its matching private field. The Load
''' handler does no work, so nothing in this class itself changes these values.
''' </summary>
Public Class frmSelectClinicLocation

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Class Methods"
#Region "Private"

    ''' <summary>
    ''' These fields are reached only through the public properties below.
    ''' </summary>
    Private mLocations As WIC.Security.Locations
    Private mLastUsedAgencyId As String
    ''' <summary>
    ''' Stays Nothing until a caller assigns SelectedLocation.
    ''' </summary>
    Private mSelectedLocation As WIC.Security.Location
    Private mLastUsedClinicId As String

#End Region
#End Region

#Region "Class Properties"
    Public Property Locations() As WIC.Security.Locations
        Get
            Return mLocations
        End Get
        Set(ByVal Value As WIC.Security.Locations)
            mLocations = Value
        End Set
    End Property
    Public Property SelectedLocation() As WIC.Security.Location
        Get
            Return mSelectedLocation
        End Get
        Set(ByVal Value As WIC.Security.Location)
            mSelectedLocation = Value
        End Set
    End Property
    Public Property LastUsedCLinicId() As String
        Get
            Return mLastUsedClinicId
        End Get
        Set(ByVal Value As String)
            mLastUsedClinicId = Value
        End Set
    End Property
    Public Property LastUsedAgencyId() As String
        Get
            Return mLastUsedAgencyId
        End Get
        Set(ByVal Value As String)
            mLastUsedAgencyId = Value
        End Set
    End Property
#End Region

#Region "Event Handlers"
    Private Sub frmSelectClinicLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
#End Region

End Class
