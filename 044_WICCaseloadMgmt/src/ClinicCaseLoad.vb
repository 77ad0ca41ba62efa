''' <summary>
''' Pairs one clinic's assigned case load with its collection of status-level assigned case loads,
''' both exposed as plain settable properties with no business-object base class.
''' </summary>
Public Class ClinicCaseLoad

#Region "Private Variables"
       Private mClinicAssignedCaseLoad As ClinicAssignedCaseLoad
       Private mClinicStatusAssignedCaseLoads As ClinicStatusAssignedCaseLoads
#End Region

#Region "Properties"

       Public Property ClinicAssignedCaseLoad() As ClinicAssignedCaseLoad
		Get
               Return mClinicAssignedCaseLoad
		End Get
           Set(ByVal Value As ClinicAssignedCaseLoad)
               mClinicAssignedCaseLoad = Value
		End Set
	End Property

       Public Property ClinicStatusAssignedCaseLoads() As ClinicStatusAssignedCaseLoads
           Get
               Return mClinicStatusAssignedCaseLoads
           End Get
           Set(ByVal Value As ClinicStatusAssignedCaseLoads)
               mClinicStatusAssignedCaseLoads = Value
           End Set
       End Property

#End Region

#Region "New"

       ''' <summary>
       ''' Both parts are created up front, so neither property returns Nothing unless a caller sets
       ''' it that way.
       ''' </summary>
       Public Sub New()
           mClinicAssignedCaseLoad = New ClinicAssignedCaseLoad
           mClinicStatusAssignedCaseLoads = New ClinicStatusAssignedCaseLoads
	End Sub

#End Region

   End Class
