' Reads and writes data for a participant-management business manager: state use captions and
' codes, organizations, medical providers and clinics, and referral programs at state, agency and
' clinic level. Read methods build Filters and a field mapping and pass them to DBHelper.Search,
' or set a key and call DBHelper.Load for a single record. All methods share the DBHelper
' connection and transaction state. The read and caption methods close the connection afterwards
' only when no transaction is open, so a caller's open transaction survives them. SaveProgram and
' DeleteProgram run their writes in their own transaction and always close the connection at the
' end, while EditProgram passes the work to a stored procedure and joins a transaction the caller
' already opened.
Imports WIC.Common
Imports WIC.Participant.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Security

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase


#Region "Constant"

#End Region

#Region "State Use Captions"

    ''' <summary>
    ''' Loads every state use caption with no filter; the mappings from StateUseCaptionMapping
    ''' decide what is read, and Search fills the empty collection passed to it.
    ''' </summary>
    Public Function GetStateUseCaptions() As StateUseCaptions
        Try
            Dim stateUseCaptions As StateUseCaptions = New StateUseCaptions()
            DBHelper.Search(StateUseCaptionMapping.GetMappings, stateUseCaptions)
            Return stateUseCaptions

        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its original stack trace, so callers
            ' see the DBHelper error unchanged after the Finally block runs.
            Throw
        Finally
            ' The connection is closed only outside a transaction; inside one it stays open so
            ' later calls in the same transaction can keep using it, and closing is left to
            ' whoever began the transaction.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#Region "StateUseCodes"
    ''' <summary>
    ''' Returns every state use code with no filter, using the same Search and close-on-exit pattern
    ''' as GetStateUseCaptions.
    ''' </summary>
    Public Function GetAllStateUseCodes() As StateUseCodes
        Try
            Dim stateUseCodes As StateUseCodes = New StateUseCodes()
            DBHelper.Search(StateUseCodeMapping.GetMappings, stateUseCodes)
            Return stateUseCodes

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Save State Use Caption
    ''' </summary>
    Public Function SaveStateUseCaption(ByVal stateUseCaption As StateUseCaption) As StateUseCaption
        Try
            ' The same instance that was passed in is returned, so any values Save sets on it are
            ' visible to the caller through either reference.
            DBHelper.Save(stateUseCaption)
            Return stateUseCaption
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Delete State Use Caption
    ''' </summary>
    Public Sub DeleteStateUseCaption(ByVal stateUseCaption As StateUseCaption)
        Try
            ' The caption's codes are removed before the caption row so no codes are left behind
            ' for a caption that no longer exists. This method opens no transaction itself, so the
            ' two deletes are only atomic when the caller has one open.
            DeleteStateUseCodes(stateUseCaption.CaptionId)
            ' CaptionId is appended straight into the SQL text; for example, a CaptionId of 7
            ' produces "Delete from StateUseCaption where CaptionId =7".
            Dim sql As String = "Delete from StateUseCaption where CaptionId =" & stateUseCaption.CaptionId
            DBHelper.ExecuteNonQuery(sql)
        Catch ex As Exception
            Throw

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
#End Region
#Region " Organizations "

    Public Function GetAllOrganizations(ByVal Active As Boolean) As Organizations
        Dim organizations As Organizations = New Organizations()

        Dim criteria As Filters = New Filters()
        Dim fms As FieldMappings
        Try
            ' The grid mapping decides which organization columns the search returns.
            fms = Mapping.OrganizationGridMapping.GetMappings
            ' Passing False adds no filter at all, so active and inactive organizations are both
            ' returned; only True narrows the result to active rows.
            If Active = True Then
                criteria.Add(New Filter("IsActive", OperatorType.Equals, Active))
            End If

            DBHelper.Search(fms, organizations, criteria)

            Return organizations

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region
#Region " MedicalProviders "
    ''' <summary>
    ''' Returns medical providers, optionally narrowed by agency and by active flag, requesting
    ''' ascending order by provider name.
    ''' </summary>
    Public Function GetMedicalProviders(ByVal AgencyID As String, ByVal Active As Boolean) As MedicalProviders
        Dim medicalProviders As MedicalProviders = New MedicalProviders()
        Dim criteria As Filters = New Filters()
        Dim fms As FieldMappings
        Try
            fms = Mapping.MedicalProviderGridMapping.GetMappings
            ' VB string comparison treats Nothing as equal to String.Empty, so both Nothing and ""
            ' skip the agency filter and return providers for every agency.
            If AgencyID <> String.Empty Then
                criteria.Add(New Filter("AgencyId", OperatorType.Equals, AgencyID))
            End If
            ' As with organizations, False adds no IsActive filter rather than asking for inactive
            ' providers only.
            If Active = True Then
                criteria.Add(New Filter("IsActive", OperatorType.Equals, Active))
            End If
            ' The sort is set on the collection before Search fills it.
            medicalProviders.Sort("MedicalProviderName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            DBHelper.Search(fms, medicalProviders, criteria)

            Return medicalProviders

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region
#Region "MedicalClinics"
    ''' <summary>
    ''' Follows the same filter rules as GetMedicalProviders, with the clinic grid mapping and
    ''' ascending order by clinic name.
    ''' </summary>
    Public Function GetMedicalClinics(ByVal AgencyID As String, ByVal Active As Boolean) As MedicalClinics
        Dim medicalClinics As MedicalClinics = New MedicalClinics()
        Dim criteria As Filters = New Filters()
        Dim fms As FieldMappings
        Try
            fms = Mapping.MedicalClinicGridMapping.GetMappings
            If AgencyID <> String.Empty Then
                criteria.Add(New Filter("AgencyId", OperatorType.Equals, AgencyID))
            End If
            If Active = True Then
                criteria.Add(New Filter("IsActive", OperatorType.Equals, Active))
            End If
            medicalClinics.Sort("MedicalClinicName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            DBHelper.Search(fms, medicalClinics, criteria)

            Return medicalClinics

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the medical clinic for the given Id.
    ''' </summary>
    Public Function GetMedicalClinic(ByVal MedicalClinicId As Integer) As MedicalClinic

        Dim medicalClinic As MedicalClinic
        Try
            medicalClinic = New MedicalClinic
            ' Only the key is set before Load; Load fills the remaining fields of the same object,
            ' which is then returned.
            medicalClinic.MedicalClinicId = MedicalClinicId
            DBHelper.Load(medicalClinic)

            Return medicalClinic
        Catch ex As Exception
            Throw
        End Try

    End Function
#End Region
#Region " MedicalProvider "
    Public Function GetMedicalProvider(ByVal MedicalProviderId As Integer) As MedicalProvider

        Dim medicalProvider As MedicalProvider
        Try
            medicalProvider = New MedicalProvider
            ' Loads a single provider by key in the same way as GetMedicalClinic.
            medicalProvider.MedicalProviderId = MedicalProviderId
            DBHelper.Load(medicalProvider)

            Return medicalProvider
        Catch ex As Exception
            Throw
        End Try

    End Function
#End Region
#Region " Organization "
    Public Function GetOrganization(ByVal organizationId As Integer) As Organization
        Dim organization As Organization
        Try
            organization = New Organization()
            organization.OrganizationId = organizationId
            DBHelper.Load(organization)
            ' The organization's agencies are read by a separate call after the main record, so
            ' the returned object holds both the organization row and its agency list.
            organization.OrganizationAgencies = Me.GetOrganizationAgencies(organizationId)

            Return organization
        Catch ex As Exception
            Throw
        End Try
    End Function
    Public Function GetOrganizations(ByVal zipCode As String, ByVal countyCode As String) As Organizations
        Dim organizations As Organizations = New Organizations()

        Try


            Dim criteria As New Filters
            ' All three filters are always added, even when a code is empty, so an empty county or
            ' zip code is matched literally instead of being skipped. Only organizations with the
            ' outreach flag set to True are considered.
            criteria.Add(New Filter("CountyCode", OperatorType.Equals, countyCode))
            criteria.Add(New Filter("ZipCode", OperatorType.Equals, zipCode))
            criteria.Add(New Filter("IsOutReachAgency", OperatorType.Equals, True))
            DBHelper.Search(OrganizationMapping.GetMappings, organizations, criteria)

            Return organizations

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region
#Region " Referral Items "


    ''' <summary>
    ''' Saves a program at the level given by referralItem.ProgramLevel: the State level, "A" for
    ''' agency or "C" for clinic. It then replaces that program's location and organization link
    ''' rows with the supplied collections. Collections the chosen level does not use are ignored;
    ''' the state level, for instance, reads neither location collection.
    ''' </summary>
    Public Sub SaveProgram(ByVal referralItem As ReferralItem, ByVal clinicProgramLocations As ClinicProgramLocations, ByVal agencyProgramLocations As AgencyProgramLocations, ByVal programOrganizations As ProgramOrganizations)
        Dim stateProgram As StateProgram = New StateProgram()
        Dim agencyProgram As AgencyProgram = New AgencyProgram()
        Dim clinicProgram As ClinicProgram = New ClinicProgram

        Dim programOrg As ProgramOrganization
        Try
            ' The transaction begins before any write so the program row and all of its link rows
            ' commit or roll back together.
            DBHelper.BeginTrans()

            '-For constant state ProgramLevel
            If referralItem.ProgramLevel = State Then
                ' A ProgramId above zero means an existing program, which is loaded first so Save
                ' works on the stored record. Zero or a negative value leaves a fresh object.
                If referralItem.ProgramId > 0 Then
                    stateProgram.ProgramId = referralItem.ProgramId
                    DBHelper.Load(stateProgram)
                End If

                stateProgram.ProgramName = referralItem.ProgramName
                ' The active flag is set only on a new program, so re-saving an existing program
                ' never changes its active status.
                If (stateProgram.IsNew()) Then
                    stateProgram.Active = "Y"
                End If
                ' The program must be saved before its links are written, because each link row
                ' takes its ProgramId from this object.
                DBHelper.Save(stateProgram)

                'Deleting submitted StateProgramOrganization
                DBHelper.ExecuteNonQuery("delete from StateProgramOrganization where StateProgramId=" & stateProgram.ProgramId)
                ' Links are replaced wholesale. The delete above drops every existing row for this
                ' program, and this loop inserts one row per supplied entry, so an empty
                ' collection leaves the program with no organizations.
                For Each org As ProgramOrganization In programOrganizations
                    programOrg = New ProgramOrganization
                    programOrg.OrganizationId = org.OrganizationId
                    programOrg.ProgramId = stateProgram.ProgramId
                    ' One ProgramOrganization type serves three link tables, and its FieldMappings
                    ' choose which one. The mapping is assigned before FieldValues.Load so the
                    ' values are built against that table's mapping.
                    programOrg.FieldMappings = StateProgramOrganizationMapping.GetMappings
                    programOrg.FieldValues.Load(programOrg.FieldMappings)
                    DBHelper.Save(programOrg)
                Next
            ElseIf referralItem.ProgramLevel = "A" Then
                If referralItem.ProgramId > 0 Then
                    agencyProgram.ProgramId = referralItem.ProgramId
                    DBHelper.Load(agencyProgram)
                End If
                ' The agency program's link to its state program is overwritten on every save,
                ' unlike the active flag, which is only set when the program is new.
                agencyProgram.StateProgramId = referralItem.StateProgramId
                agencyProgram.ProgramName = referralItem.ProgramName
                If agencyProgram.IsNew() Then
                    agencyProgram.IsActive = True
                End If
                DBHelper.Save(agencyProgram)


                'Deleting submitted AgencyProgramLocation
                DBHelper.ExecuteNonQuery("delete from AgencyProgramLocation where AgencyProgramId=" & agencyProgram.ProgramId)
                Dim agencyProgramLocation As AgencyProgramLocation
                ' Only AgencyId is copied from each supplied location; a new object is built per
                ' entry, so any other values on the input objects are not written.
                For Each loc As AgencyProgramLocation In agencyProgramLocations
                    agencyProgramLocation = New AgencyProgramLocation
                    agencyProgramLocation.AgencyProgramId = agencyProgram.ProgramId
                    agencyProgramLocation.AgencyId = loc.AgencyId
                    DBHelper.Save(agencyProgramLocation)
                Next
                'Deleting submitted AgencyProgramOrganization
                DBHelper.ExecuteNonQuery("delete from AgencyProgramOrganization where AgencyProgramId=" & agencyProgram.ProgramId)
                ' Agency-level organization links are replaced the same way as state-level ones,
                ' but through AgencyProgramOrganizationMapping.
                For Each org As ProgramOrganization In programOrganizations
                    programOrg = New ProgramOrganization
                    programOrg.OrganizationId = org.OrganizationId
                    programOrg.ProgramId = agencyProgram.ProgramId
                    programOrg.FieldMappings = AgencyProgramOrganizationMapping.GetMappings
                    programOrg.FieldValues.Load(programOrg.FieldMappings)
                    DBHelper.Save(programOrg)
                Next
            ElseIf referralItem.ProgramLevel = "C" Then
                If referralItem.ProgramId > 0 Then
                    clinicProgram.ProgramId = referralItem.ProgramId
                    DBHelper.Load(clinicProgram)
                End If
                If clinicProgram.IsNew() Then
                    clinicProgram.IsActive = True
                End If
                ' Name and parent agency program are copied on every save, whether the clinic
                ' program is new or existing.
                clinicProgram.ProgramName = referralItem.ProgramName
                clinicProgram.AgencyProgramId = referralItem.AgencyProgramId
                DBHelper.Save(clinicProgram)

                'Deleting submitted ClinicProgramLocation
                DBHelper.ExecuteNonQuery("delete from ClinicProgramLocation where ClinicProgramId=" & clinicProgram.ProgramId)
                Dim clinicProgramLocation As ClinicProgramLocation
                ' Each clinic location row carries both AgencyId and ServiceSiteId from the
                ' supplied entry, under the just-saved clinic program's id.
                For Each loc As ClinicProgramLocation In clinicProgramLocations
                    clinicProgramLocation = New ClinicProgramLocation
                    clinicProgramLocation.ClinicProgramId = clinicProgram.ProgramId
                    clinicProgramLocation.AgencyId = loc.AgencyId
                    clinicProgramLocation.ServiceSiteId = loc.ServiceSiteId
                    DBHelper.Save(clinicProgramLocation)
                Next
                'Deleting submitted ClinicProgramOrganization
                DBHelper.ExecuteNonQuery("delete from ClinicProgramOrganization where ClinicProgramId=" & clinicProgram.ProgramId)
                For Each org As ProgramOrganization In programOrganizations
                    programOrg = New ProgramOrganization
                    programOrg.OrganizationId = org.OrganizationId
                    programOrg.ProgramId = clinicProgram.ProgramId
                    programOrg.FieldMappings = ClinicProgramOrganizationMapping.GetMappings
                    programOrg.FieldValues.Load(programOrg.FieldMappings)
                    DBHelper.Save(programOrg)
                Next

            End If

            ' If ProgramLevel matches none of the three branches, the transaction is committed
            ' with nothing written.
            DBHelper.CommitTrans()
        Catch ex As Exception
            ' Any failure rolls back every delete and insert made above before the exception is
            ' rethrown.
            DBHelper.RollbackTrans()
            Throw
        Finally
            ' Unlike the read methods, this closes the connection whether or not a transaction is
            ' still flagged.
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Sub

    ' delete program
    Public Sub DeleteProgram(ByVal referralItem As ReferralItem)
        ' Deletes a program together with everything under it, always removing children before
        ' their parents. Deleting a state program removes its agency programs and their clinic
        ' programs, and deleting an agency program removes its clinic programs. Each program row
        ' is removed only after its location and organization link rows are gone.
        Dim stateProgram As StateProgram = New StateProgram()
        Dim agencyProgram As AgencyProgram = New AgencyProgram()
        Dim clinicProgram As ClinicProgram = New ClinicProgram
        Dim clinicProgramLocation As ClinicProgramLocation = New ClinicProgramLocation
        Dim agencyProgramLocation As AgencyProgramLocation = New AgencyProgramLocation


        Try
            ' The whole cascade runs in one transaction, so a failure part way leaves every
            ' program and link row in place.
            DBHelper.BeginTrans()
            If referralItem.ProgramLevel = State Then
                DBHelper.ExecuteNonQuery("Delete from StateProgramOrganization where StateProgramId =" & referralItem.ProgramId)
                'Dim agency programs
                Dim filters As New Filters()
                ' Agency programs under the state program are found through referral items at
                ' level "A" that carry its StateProgramId.
                filters.Add(New Filter("ProgramLevel", OperatorType.Equals, "A"))
                filters.Add(New Filter("StateProgramId", OperatorType.Equals, referralItem.StateProgramId))
                Dim referralItems As New ReferralItems()
                DBHelper.Search(ReferralItemMapping.GetMappings, referralItems, filters)
                If referralItems IsNot Nothing Then
                    For Each refItem As ReferralItem In referralItems
                        'Delete Clinic Programs.
                        filters = New Filters()
                        ' Clinic programs are matched on both ids. For example, state program 5
                        ' with agency program 12 selects level "C" items having StateProgramId 5
                        ' and AgencyProgramId 12.
                        filters.Add(New Filter("ProgramLevel", OperatorType.Equals, "C"))
                        filters.Add(New Filter("StateProgramId", OperatorType.Equals, referralItem.StateProgramId))
                        filters.Add(New Filter("AgencyProgramId", OperatorType.Equals, refItem.AgencyProgramId))
                        Dim clinicReferralItems As New ReferralItems()
                        DBHelper.Search(ReferralItemMapping.GetMappings, clinicReferralItems, filters)
                        If clinicReferralItems IsNot Nothing Then
                            For Each clinicReferralItem As ReferralItem In clinicReferralItems
                                'Delete Clinic Program
                                DBHelper.ExecuteNonQuery("Delete from ClinicProgramLocation where ClinicProgramId =" & clinicReferralItem.ClinicProgramId)
                                DBHelper.ExecuteNonQuery("Delete from ClinicProgramOrganization where ClinicProgramId =" & clinicReferralItem.ClinicProgramId)
                                ' The single clinicProgram object is reused for every row; its
                                ' ProgramId is reassigned and Load refreshes it before each
                                ' Delete.
                                clinicProgram.ProgramId = clinicReferralItem.ClinicProgramId
                                DBHelper.Load(clinicProgram)
                                DBHelper.Delete(clinicProgram)
                            Next
                        End If

                        ' Delete  AProg
                        DBHelper.ExecuteNonQuery("Delete from AgencyProgramLocation where AgencyProgramId =" & refItem.AgencyProgramId)
                        DBHelper.ExecuteNonQuery("Delete from AgencyProgramOrganization where AgencyProgramId =" & refItem.AgencyProgramId)

                        ' The agency program row is deleted only after its clinic programs and its
                        ' own link rows.
                        agencyProgram.ProgramId = refItem.AgencyProgramId
                        DBHelper.Load(agencyProgram)
                        DBHelper.Delete(agencyProgram)
                    Next
                End If

                '---Delete StateProgram
                stateProgram.ProgramId = referralItem.ProgramId
                ' The state program is removed last, once no agency or clinic program under it
                ' remains.
                DBHelper.Load(stateProgram)
                DBHelper.Delete(stateProgram)

            ElseIf referralItem.ProgramLevel = "A" Then 'For AgencyLevel
                'Dim clinic programs.
                Dim filters As New Filters()
                ' For an agency program, the clinic programs are found through level "C" referral
                ' items that carry its AgencyProgramId.
                filters.Add(New Filter("ProgramLevel", OperatorType.Equals, "C"))
                filters.Add(New Filter("AgencyProgramId", OperatorType.Equals, referralItem.AgencyProgramId))
                Dim referralItems As New ReferralItems()
                DBHelper.Search(ReferralItemMapping.GetMappings, referralItems, filters)
                If referralItems IsNot Nothing Then
                    For Each refItem As ReferralItem In referralItems
                        'Delete Clinic Program
                        DBHelper.ExecuteNonQuery("Delete from ClinicProgramLocation where ClinicProgramId =" & refItem.ClinicProgramId)
                        DBHelper.ExecuteNonQuery("Delete from ClinicProgramOrganization where ClinicProgramId =" & refItem.ClinicProgramId)
                        clinicProgram.ProgramId = refItem.ClinicProgramId
                        DBHelper.Load(clinicProgram)
                        DBHelper.Delete(clinicProgram)
                    Next
                End If


                '---Delete AProg
                DBHelper.ExecuteNonQuery("Delete from AgencyProgramLocation where AgencyProgramId =" & referralItem.ProgramId)
                DBHelper.ExecuteNonQuery("Delete from AgencyProgramOrganization where AgencyProgramId =" & referralItem.ProgramId)

                ' The agency program is removed after its clinic programs and its link rows.
                agencyProgram.ProgramId = referralItem.ProgramId
                DBHelper.Load(agencyProgram)
                DBHelper.Delete(agencyProgram)

            ElseIf referralItem.ProgramLevel = "C" Then 'For Clinic level

                ' A clinic program has no children, so only its two kinds of link rows are removed
                ' before the program itself.
                DBHelper.ExecuteNonQuery("Delete from ClinicProgramLocation where ClinicProgramId =" & referralItem.ProgramId)
                DBHelper.ExecuteNonQuery("Delete from ClinicProgramOrganization where ClinicProgramId =" & referralItem.ProgramId)

                clinicProgram.ProgramId = referralItem.ClinicProgramId
                DBHelper.Load(clinicProgram)
                DBHelper.Delete(clinicProgram)

            End If
            ' The commit happens only after every branch step succeeds.
            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ' Edit program
    Public Sub EditProgram(ByVal referralItem As ReferralItem)
        Dim stateProgram As StateProgram = New StateProgram()
        Dim agencyProgram As AgencyProgram = New AgencyProgram()
        Dim clinicProgram As ClinicProgram = New ClinicProgram
        Dim clinicProgramLocation As ClinicProgramLocation = New ClinicProgramLocation
        Dim agencyProgramLocation As AgencyProgramLocation = New AgencyProgramLocation
        Dim cmd As SqlClient.SqlCommand = Nothing
        ' The caller's transaction state is captured before any work, so later steps can tell a
        ' transaction this method starts from one the caller already opened.
        Dim callerTrans As Boolean = DBHelper.inTransaction

        Try
            ' The edit itself is carried out by the stored procedure, which receives the level,
            ' the program ids and a flag saying whether the agency program has clinic programs.
            cmd = New SqlClient.SqlCommand("dbo.uspEditProgram")
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@pProgramLevel", SqlDbType.VarChar, 80).Value = referralItem.ProgramLevel
            cmd.Parameters.Add("@pProgramId", SqlDbType.Int).Value = referralItem.ProgramId
            If referralItem.ProgramLevel = "A" Then
                Dim filters As New Filters()
                filters.Add(New Filter("ProgramLevel", OperatorType.Equals, "C"))
                filters.Add(New Filter("AgencyProgramId", OperatorType.Equals, referralItem.AgencyProgramId))
                Dim referralItems As New ReferralItems()
                DBHelper.Search(ReferralItemMapping.GetMappings, referralItems, filters)
                ' The flag is 1 only for an agency-level program with at least one clinic referral
                ' item. For example, agency program 12 with two level "C" rows sends 1, and one
                ' with none sends 0.
                If referralItems.Count > 0 Then
                    cmd.Parameters.Add("@ClinicPrograms", SqlDbType.Bit).Value = 1
                Else
                    cmd.Parameters.Add("@ClinicPrograms", SqlDbType.Bit).Value = 0
                End If
            Else
                ' State and clinic levels always send 0 without running a search.
                cmd.Parameters.Add("@ClinicPrograms", SqlDbType.Bit).Value = 0
            End If

            cmd.Parameters.Add("@pAgencyProgramId", SqlDbType.Int).Value = referralItem.AgencyProgramId
            ' When a transaction is already open the command joins it; otherwise BeginTrans starts
            ' one, and the transaction it returns is attached to the command.
            If DBHelper.inTransaction Then
                cmd.Transaction = DBHelper.Transaction
                DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
            Else
                cmd.Transaction = DBHelper.BeginTrans()
                DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
            End If
            ' The commit happens only for a transaction this method started, so a caller's
            ' transaction stays open for the caller to commit.
            If Not callerTrans Then
                DBHelper.CommitTrans()
            End If

        Catch ex As Exception
            ' The rollback likewise touches only a transaction this method started, so a caller's
            ' transaction is left for the caller to roll back.
            If Not callerTrans Then
                DBUtil.Rollback(DBHelper)
            End If
            Throw
        Finally
            If Not callerTrans Then
                ' The connection is closed only when the caller had no transaction, because
                ' otherwise it still belongs to the caller's unit of work.
                DBUtil.Close(DBHelper)
            End If
            ' The command is disposed on every path, including failures, because it is created
            ' outside the DBHelper calls.
            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
        End Try
    End Sub

#End Region


End Class
