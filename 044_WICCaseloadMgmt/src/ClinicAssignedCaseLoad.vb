' Clinic-level assigned case load that adds a clinic identifier to AssignedCaseLoad and uses its
' own field mappings.
Imports WIC.Common
Public Class ClinicAssignedCaseLoad
	Inherits AssignedCaseLoad

#Region "Private Variables"


#End Region

#Region "Properties"

       Public Property ClinicId() As String
           Get
               Return mClinicId
           End Get
           Set(ByVal Value As String)
               mClinicId = Value
           End Set
       End Property

#End Region

#Region "New"

       ''' <summary>
       ''' The base initialization runs first and this class's InitObject runs second, so
       ''' FieldMappings ends up holding the clinic mappings in place of whatever the base assigned.
       ''' </summary>
       Public Sub New()
           MyBase.InitObject()
           InitObject()
       End Sub
	Protected Overrides Sub InitObject()
		FieldMappings = Mapping.ClinicAssignedCaseLoadMapping.GetMappings()
		FieldValues.Load(FieldMappings)
       End Sub

#End Region

#Region "Delegated Mapping Methods"

       Public Overrides Sub Verify()
       End Sub

#End Region

#Region "Public Methods"
#End Region

       Private mClinicId As String
   End Class
