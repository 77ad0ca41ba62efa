' Declares the shared contracts for participant screens, covering the application mode, the
' participant, the staff member and a view-only flag, and lists the identifiers and names that a
' program tree node carries.
Imports WIC.Security
Imports WIC.Participant

Public Enum ApplicationMode
    amClinic
    amCentralAdministrativeSite
    amStateOffice
    ''' <summary>
    ''' Normal and GeneralClinic are aliases equal to amClinic (0), so a comparison cannot tell the
    ''' three apart; amCentralAdministrativeSite is 1 and amStateOffice is 2.
    ''' </summary>
    Normal = amClinic
    GeneralClinic = amClinic
End Enum

Public Interface IParticipantControl
    Property ApplicationMode() As ApplicationMode
    Property Participant() As WIC.Participant.Participant
    Property IsViewOnly() As Boolean
    Property StaffMember() As StaffMemberListItem
End Interface

Public Interface IProgramTreeNode
    ReadOnly Property ProgramCode() As String
    Property ProgramName() As String
    Property OrganizationName() As String
    Property StateProgramId() As String
    Property AgencyProgramId() As String
    Property ClinicProgramId() As String
    Property OrganizationId() As String
    ReadOnly Property IsOrganizationNode() As Boolean
End Interface
