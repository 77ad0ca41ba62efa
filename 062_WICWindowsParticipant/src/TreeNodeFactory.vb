''' <summary>
''' Turns a referral item into a tree node whose concrete type depends on its program level, copying
''' across the name and the state, agency and clinic program ids.
''' </summary>
Public Class TreeNodeFactory
    ''' <summary>
    ''' The caller must check the result for Nothing: a level other than "S", "A", "C" or "O"
    ''' matches no case, so no node is built.
    ''' </summary>
    Public Shared Function CreateProgramNode(ByVal program As WIC.Participant.ReferralItem) As IProgramTreeNode
        Dim programNodeINT As IProgramTreeNode = Nothing
        ' A null program fails here with a NullReferenceException.
        Select Case program.ProgramLevel
            Case "S"
                programNodeINT = New StateTreeNode()
                programNodeINT.ProgramName = program.ProgramName
                programNodeINT.AgencyProgramId = program.AgencyProgramId
                programNodeINT.ClinicProgramId = program.ClinicProgramId
                programNodeINT.StateProgramId = program.StateProgramId
            Case "A"
                programNodeINT = New AgencyTreeNode()
                programNodeINT.ProgramName = program.ProgramName
                programNodeINT.AgencyProgramId = program.AgencyProgramId
                programNodeINT.ClinicProgramId = program.ClinicProgramId
                programNodeINT.StateProgramId = program.StateProgramId
            Case "C"
                programNodeINT = New ClinicTreeNode()
                programNodeINT.ProgramName = program.ProgramName
                programNodeINT.AgencyProgramId = program.AgencyProgramId
                programNodeINT.ClinicProgramId = program.ClinicProgramId
                programNodeINT.StateProgramId = program.StateProgramId
            Case "O"
                programNodeINT = New OrganizationTreeNode()
                ' Organization nodes show name and both address lines joined by spaces, so
                ' "North", "12 Main" and an empty second line give "North 12 Main " with a
                ' trailing space.
                programNodeINT.ProgramName = program.OrganizationName & _
                    " " & program.OrganizationAddress1 & " " & _
                    program.OrganizationAddress2
                programNodeINT.AgencyProgramId = program.AgencyProgramId
                programNodeINT.ClinicProgramId = program.ClinicProgramId
                programNodeINT.StateProgramId = program.StateProgramId
                ' Only organization nodes receive an OrganizationId.
                programNodeINT.OrganizationId = program.OrganizationId
        End Select
        Return programNodeINT
    End Function
End Class
