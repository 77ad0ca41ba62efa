' Holds the control's per-instance state, builds its designer components on construction and
' releases them on disposal.
Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.Base
Imports WIC.Containers
Imports WIC.Codes
Imports WIC.Constants
Imports WIC.Caching
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports WIC.Shared.LocalCache
Imports WIC.Shared.Interfaces
Imports WIC.Common
Imports WIC.Utilities.Rules
Imports WIC.Utilities.CommonFunctions

Partial Public Class ctlDemographics
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mAgeCategoryId As String = ""
    Private mResidenceCounty As String = String.Empty
    Private mResidenceState As String = String.Empty
    Private mResidencyProofLoaded As Boolean = False

    Private mMiEBTHHDemoClicked As Boolean = False
    Private mStaffID As String = String.Empty

    Private mUpdatingZIP As Boolean = False
    Private mUpdatingCounty As Boolean = False

    '---New fields for Medical Home
    Private mMedicalClinicRequired As Boolean = False
    Private mMedicalProviderRequired As Boolean = False
    ''' <summary>
    ''' These collections and helpers are created along with each instance, so they are not Nothing
    ''' once construction finishes.
    ''' </summary>
    Private mMedicalClinics As New WIC.Participant.MedicalClinics
    Private mMedicalProviders As New WIC.Participant.MedicalProviders
    Private mAgency As New WIC.Utilities.Agency
    Private mRequiredFields As New WIC.Utilities.RequiredFields

    Private mFixedLocationTextEntered As Boolean = False

    Public Sub New()
        ' The base constructor runs first, so the base control is set up before
        ' InitializeComponent creates the child controls.
        MyBase.New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True; a finalizer-driven call skips them
        ' and goes straight to the base.
        If disposing Then
            ' The check avoids a NullReferenceException when no components container exists.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs last on both paths.
        MyBase.Dispose(disposing)
    End Sub

End Class
