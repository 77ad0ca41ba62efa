Imports WIC.Common

'-----------------------------------------------------------------------------
' Project	 : WIC.Utilities
' Class		 : AgencyInfo
' 
' Namespace: WIC.Utilities
'
' <summary>
'     BO object - contains all Agency and Clinic Info
' </summary>
'<history>
' 	9/30/2005	Created
'-----------------------------------------------------------------------------
Public Class AgencyInfo
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Holds an agency list and a service site list together. Both start as Nothing, so callers
    ''' must assign them before iterating.
    ''' </summary>
    Private mAgencies As Agencies
    Private mClinics As ServiceSites

    Public Property Agencies() As Agencies
        Get
            Return mAgencies
        End Get
        Set(ByVal Value As Agencies)
            mAgencies = Value
        End Set
    End Property

    ''' <summary>
    ''' The ServiceSites property is stored in mClinics.
    ''' </summary>
    Public Property ServiceSites() As ServiceSites
        Get
            Return mClinics
        End Get
        Set(ByVal Value As ServiceSites)
            mClinics = Value
        End Set
    End Property

    '---------------------------------
    'Constructor 
    'use the InitObject method to set all of the default values for the variables 
    '---------------------------------
    Public Sub New()
        MyBase.New()

        InitObject()
    End Sub

    '---------------------------------
    'Initialize the object
    Protected Overloads Overrides Sub InitObject()
        ' No field mappings are loaded for this object, unlike Agency.
        mAgencies = Nothing
        mClinics = Nothing
    End Sub

    ''' <summary>
    ''' No rules are checked here.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
