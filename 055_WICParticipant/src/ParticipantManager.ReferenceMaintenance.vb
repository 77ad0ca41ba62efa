' Maintains reference data for participant administration: organizations and their agency links,
' medical clinics and providers, education topics and their matching class types, fixed locations,
' risk factors, age categories, state and local use codes. Every method works through the shared
' DBHelper, whose open connection and transaction flag are common to all of them. Methods that
' start their own transaction commit or roll back and then close the connection. The other methods
' close it only when DBHelper.inTransaction is false, so a caller can run them inside its own
' transaction. GetAllRiskFactorReferencesActive calls GetAgeCategories and then searches again,
' and both calls go through that one connection.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Common.Mapping
Imports WIC.Participant.Mapping
Imports WIC.Utility
Imports WIC.Common.Caching
Imports WIC.Security
Imports WIC.Security.ManagerFactory
Imports System.Linq
Imports System.ComponentModel

Partial Public Class ParticipantManager
    Inherits BusinessManagerBase

#Region "Member Variables"


#End Region

#Region "Organization"

    ''' <summary>
    ''' Saves the organization and replaces its agency links in one transaction. The stored links
    ''' are deleted and the list on the object is inserted again. For example, stored agencies {1,
    ''' 2} and a list holding {2, 3} leave exactly {2, 3}.
    ''' </summary>
    Public Function SaveOrganization(ByVal organization As Organization) As Organization
        Try
            DBHelper.BeginTrans()
            DBHelper.Save(organization)

            ' Runs after Save, so it uses the OrganizationId held once the organization row is
            ' written. It also runs when OrganizationAgencies is Nothing, and then the
            ' organization is left with no agency links.
            DBHelper.ExecuteNonQuery("delete from OrganizationAgency where OrganizationId=" & organization.OrganizationId)

            If organization.OrganizationAgencies IsNot Nothing Then
                Dim iterator As OrganizationAgency
                For Each iterator In organization.OrganizationAgencies
                    ' A new instance is built for each link and carries only OrganizationId and
                    ' AgencyId. The passed-in items are never saved themselves.
                    Dim tempOrganizationAgency As New OrganizationAgency
                    tempOrganizationAgency.OrganizationId = organization.OrganizationId
                    tempOrganizationAgency.AgencyId = iterator.AgencyId
                    DBHelper.Save(tempOrganizationAgency)
                Next
            End If

            DBHelper.CommitTrans()
            Return organization

        Catch ex As Exception
            ' Any failure undoes the organization row and the link changes together, then rethrows
            ' the original exception.
            DBHelper.RollbackTrans()
            Throw
        Finally
            ' This method owns its transaction, so it closes the connection without checking
            ' inTransaction.
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


#End Region

#Region "Medical Clinic"
    ''' <summary>
    ''' Saves the clinic in its own transaction and rolls back and rethrows on failure.
    ''' </summary>
    Public Sub SaveMedicalClinic(ByRef MedicalClinic As MedicalClinic)
        Try
            DBHelper.BeginTrans()
            DBHelper.Save(MedicalClinic)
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
#End Region

#Region "Medical Provider"
    ''' <summary>
    ''' Same pattern as SaveMedicalClinic, applied to a medical provider.
    ''' </summary>
    Public Sub SaveMedicalProvider(ByRef MedicalProvider As MedicalProvider)
        Try
            DBHelper.BeginTrans()
            DBHelper.Save(MedicalProvider)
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
#End Region

    ''' <summary>
    ''' Loads by id first. When the row does not exist (IsNew stays true after Load), nothing is
    ''' deleted and no error is raised.
    ''' </summary>
    Public Sub DeleteOrganization(ByVal organizationId As Integer)

        Dim organization As New Organization

        Try
            organization.OrganizationId = organizationId
            DBHelper.Load(organization)
            If Not organization.IsNew Then
                ' The link rows in the agency and program tables are cleared before the
                ' organization itself, so no rows keep pointing at the removed id. No transaction
                ' is begun here, so atomicity depends on a transaction the caller has already
                ' opened.
                DBHelper.ExecuteNonQuery("DELETE FROM OrganizationAgency WHERE OrganizationID=" & organizationId.ToString)

                DBHelper.ExecuteNonQuery("DELETE FROM StateProgramOrganization WHERE OrganizationID=" & organizationId.ToString)
                DBHelper.ExecuteNonQuery("DELETE FROM AgencyProgramOrganization WHERE OrganizationID=" & organizationId.ToString)
                DBHelper.ExecuteNonQuery("DELETE FROM ClinicProgramOrganization WHERE OrganizationID=" & organizationId.ToString)

                DBHelper.Delete(organization)
            End If

        Catch ex As Exception
            Throw
        Finally
            ' The connection stays open when a caller's transaction is active, so that transaction
            ' can continue after this call.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the clinic only if Load finds an existing row; an unknown id is silently ignored.
    ''' </summary>
    Public Sub DeleteMedicalClinic(ByVal MedicalClinicId As Integer)
        Dim MedicalClinic As New MedicalClinic
        Try
            MedicalClinic.MedicalClinicId = MedicalClinicId
            DBHelper.Load(MedicalClinic)
            If Not MedicalClinic.IsNew Then
                DBHelper.Delete(MedicalClinic)
            End If
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the provider only if Load finds an existing row; an unknown id is silently ignored.
    ''' </summary>
    Public Sub DeleteMedicalProvider(ByVal MedicalProviderId As Integer)
        Dim MedicalProvider As New MedicalProvider
        Try
            MedicalProvider.MedicalProviderId = MedicalProviderId
            DBHelper.Load(MedicalProvider)
            If Not MedicalProvider.IsNew Then
                DBHelper.Delete(MedicalProvider)
            End If
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

#Region "EducationTopic"
    ''' <summary>
    ''' A topic counts as in use when a ClassType whose Topic matches its description, ignoring
    ''' case, has at least one classschedule row. Only the first matching class type is counted.
    ''' When no class type matches, the function falls through and returns the Boolean default,
    ''' False.
    ''' </summary>
    Public Function IsEducationTopicInUse(ByVal educationTopic As EducationTopic) As Boolean
        Dim count As Integer
        Try
            Dim classTypes As New ClassTypes
            Dim classTypeFilters As New Filters

            ' Both sides are upper-cased, so "Nutrition Basics" matches a stored topic "NUTRITION
            ' BASICS".
            classTypeFilters.Add(New Filter("upper(Topic)", OperatorType.Equal, educationTopic.Description.ToUpper), ComparerType.[And])
            DBHelper.Search(ClassTypeMapping.GetMappings, classTypes, classTypeFilters)

            If classTypes.Count > 0 Then
                count = DBHelper.ExecuteScalar("select count(*) from classschedule where classtypeid=" & classTypes(0).ClassTypeId)
                If count > 0 Then
                    Return True
                Else
                    Return False
                End If
            End If

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Removes the topic and its case-insensitively matching class type in one transaction, so
    ''' neither survives without the other when a delete fails.
    ''' </summary>
    Public Sub DeleteEducationTopic(ByVal educationTopic As EducationTopic)
        Try
            DBHelper.BeginTrans()
            '############### Delete old defect#452 ########
            'When deleting an Education Topic DTR Clean Up 1624:
            'Loop through each class name in the CLASSTYPE table (ClassType.Topic) for each Education Topic deleted.
            'If the Topic Description value matches a Class Name (ClassType.Topic) and Education Type = Class from
            '   the EducationTopic table then delete the ClassType row associated to that Class Name (ClassType.Topic).
            '#############################################
            Dim classTypes As New ClassTypes
            Dim classTypeFilters As New Filters

            classTypeFilters.Add(New Filter("Upper(Topic)", OperatorType.Equal, educationTopic.Description.ToUpper), ComparerType.[And])
            DBHelper.Search(ClassTypeMapping.GetMappings, classTypes, classTypeFilters)
            If classTypes.Count > 0 Then
                ' Only the first matching class type is removed, even if several share the topic
                ' text.
                DBHelper.Delete(classTypes(0))
            End If

            DBHelper.Delete(educationTopic)

            classTypeFilters = Nothing
            classTypes = Nothing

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

    ''' <summary>
    ''' For topics whose TypeCode and MethodCode both equal 2, a ClassType is kept in step with the
    ''' topic before the topic itself is saved. Both writes share one transaction.
    ''' </summary>
    Public Function SaveEducationTopic(ByVal educationTopic As EducationTopic) As EducationTopic
        Try
            Dim classTypes As New ClassTypes
            Dim educationTopics As New EducationTopics
            Dim filters As New Filters

            DBHelper.BeginTrans()
            If educationTopic.TypeCode = 2 And educationTopic.MethodCode = 2 Then
                ' Looks up the stored topic with the same topic code, contact method and contact
                ' type. This runs before the topic is saved, so it returns the stored description,
                ' which may differ from the edited one.
                filters.Add(New Filter("TopicCd", OperatorType.Equal, educationTopic.TopicCode), ComparerType.[And])
                filters.Add(New Filter("ContactMethod", OperatorType.Equal, educationTopic.MethodCode), ComparerType.[And])
                filters.Add(New Filter("ContactType", OperatorType.Equal, educationTopic.TypeCode), ComparerType.[And])
                DBHelper.Search(EducationTopicMapping.GetMappings, educationTopics, filters)

                If educationTopics.Count > 0 Then
                    filters = New Filters
                    ' The class type is matched on the stored description. When a topic is
                    ' renamed, the existing class type is updated to the new text instead of a
                    ' second one being created.
                    filters.Add(New Filter("upper(Topic)", OperatorType.Equal, educationTopics(0).Description.ToUpper), ComparerType.[And])
                    DBHelper.Search(ClassTypeMapping.GetMappings, classTypes, filters)
                End If

                ' When no class type matches, this new instance is saved as a new class type.
                Dim classType As New ClassType
                If classTypes.Count > 0 Then
                    classType = classTypes(0)
                End If
                ' Topic text, class level and reminder interval are overwritten on every save of a
                ' qualifying topic, whether the class type is new or existing.
                classType.Topic = educationTopic.Description
                classType.ClassLevel = "G"

                'DTR 1259
                classType.ClassReminderInterval = educationTopic.ClassReminderInterval


                DBHelper.Save(classType)

            End If

            DBHelper.Save(educationTopic)
            DBHelper.CommitTrans()

            Return educationTopic
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw

        Finally
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

#Region "Fixed Locaiton List"
    ''' <summary>
    ''' Tries a direct delete of the fixed location. On a SqlException whose message contains
    ''' DuplicateKey, it first detaches the members that use it and then deletes again.
    ''' </summary>
    Public Sub DeleteFixedLocationListItem(ByVal fixedLocationListItem As FixedLocationListItem)
        Try
            DBHelper.Delete(fixedLocationListItem)
        Catch ex As SqlClient.SqlException
            If ex.Message.IndexOf(DuplicateKey) > -1 Then
                ' Clears fixedlocationid on every member row that uses this location. The
                ' modifying user and the current local time are recorded, and the time is
                ' formatted with the invariant culture as year-month-day, a literal T, then hours,
                ' minutes, seconds and milliseconds.
                Dim sql As String = "update member set fixedlocationid = null ,modifyuserid = '" & DBHelper.User & "', modifydttm = '" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture) & "' where fixedlocationid = " & fixedLocationListItem.FixedLocationId
                DBHelper.ExecuteNonQuery(sql)
                ' The second delete runs inside the catch block. If it fails again, that exception
                ' goes straight to the caller, and the general catch below does not handle it.
                DBHelper.Delete(fixedLocationListItem)
            Else
                Throw
            End If
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Runs the stored procedure for the contact topic's id first and deletes the BFContactTopic
    ''' entity afterwards. The id is sent as a VarChar of up to 20 characters.
    ''' </summary>
    Public Sub DeleteBFContactTopic(ByVal BFContactTopic As WIC.Breastfeeding.BFContactTopic)
        Try
            Dim command As SqlClient.SqlCommand
            command = New SqlClient.SqlCommand("dbo.uspDeleteBFCounselorContactTopics", DBHelper.DatabaseConnection)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.Add("@BFContactTopicId", SqlDbType.VarChar, 20).Value = BFContactTopic.BFContactTopicId
            command.ExecuteNonQuery()
            ' Dispose runs only when ExecuteNonQuery succeeds.
            command.Dispose()

            DBHelper.Delete(BFContactTopic)

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

#Region "Risk Factor"
    ''' <summary>
    ''' Returns every risk factor reference with no filter, including those for inactive age
    ''' categories.
    ''' </summary>
    Public Function GetAllRiskFactorReferences() As RiskFactorReferences

        Dim riskFactorReferences As New RiskFactorReferences
        Try
            DBHelper.Search(RiskFactorReferenceMapping.GetMappings, riskFactorReferences)

            Return riskFactorReferences

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Filters in memory rather than in SQL. The key is the WIC status code followed by the age
    ''' category id, and any reference whose status code plus AgeCategoryCode matches an inactive
    ''' category's key is dropped.
    ''' </summary>
    Public Function GetAllRiskFactorReferencesActive() As RiskFactorReferences

        Try
            'Get Only Active Risk Factor Reference for active Age Category
            Dim ageCategories As AgeCategories = GetAgeCategories()


            Dim inactiveAgeCategoriesList As New List(Of String)
            For Each ageCategory As AgeCategory In ageCategories
                If Not ageCategory.IsActive Then
                    ' For example, an inactive category with WicStatusCode "P" and AgeCategoryId
                    ' "3" adds the key "P3". Every reference with status "P" and age category code
                    ' "3" is then excluded.
                    inactiveAgeCategoriesList.Add(ageCategory.WicStatusCode & ageCategory.AgeCategoryId)
                End If
            Next

            Dim riskFactorReferences As New RiskFactorReferences
            Dim riskFactorReferencesActive As New RiskFactorReferences

            ' Age categories were already loaded through GetAgeCategories before this search. That
            ' call leaves the connection open only when a transaction is active.
            DBHelper.Search(RiskFactorReferenceMapping.GetMappings, riskFactorReferences)
            For Each riskFactorReference As RiskFactorReference In riskFactorReferences
                Dim riskFactorReferencesActiveKey As String = riskFactorReference.WicStatusCode & riskFactorReference.AgeCategoryCode
                If Not inactiveAgeCategoriesList.Contains(riskFactorReferencesActiveKey) Then
                    riskFactorReferencesActive.Add(riskFactorReference)
                End If
            Next


            Return riskFactorReferencesActive

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function


    ''' <summary>
    ''' Makes sure a PriorityPerWicStatusItem exists for this reference's status and priority pair
    ''' before the reference is saved. Both writes share one transaction.
    ''' </summary>
    Public Function SaveRiskFactorReference(ByVal riskFactorReference As RiskFactorReference) As RiskFactorReference
        Try
            Dim priorityPerWicStatusItem As PriorityPerWicStatusItem

            DBHelper.BeginTrans()

            priorityPerWicStatusItem = New PriorityPerWicStatusItem
            priorityPerWicStatusItem.WicStatus = riskFactorReference.WicStatusCode
            priorityPerWicStatusItem.Priority = riskFactorReference.PriorityCode

            ' Load is keyed on WicStatus and Priority. If no row is found, IsNew stays true and
            ' the pair is inserted; an existing pair is left unchanged.
            DBHelper.Load(priorityPerWicStatusItem)
            If priorityPerWicStatusItem.IsNew Then
                DBHelper.Save(priorityPerWicStatusItem)
            End If

            DBHelper.Save(riskFactorReference)
            DBHelper.CommitTrans()
            Return riskFactorReference

        Catch ex As Exception
            DBHelper.RollbackTrans()
            ' A failure that mentions PK_RISKFACTORREFERENCE is replaced with a plain "Risk Factor
            ' already exists." exception. The original exception is not attached to it.
            If ex.ToString.IndexOf("PK_RISKFACTORREFERENCE") >= 0 Then
                Throw New Exception("Risk Factor already exists.")
            Else
                Throw
            End If

        Finally
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the reference alone and does not touch the PriorityPerWicStatusItem created when it
    ''' was saved.
    ''' </summary>
    Public Sub DeleteRiskFactorReference(ByVal riskFactorReference As RiskFactorReference)
        Try
            DBHelper.Delete(riskFactorReference)
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub
#End Region

#Region "AgeCategories"
    ''' <summary>
    ''' Returns all age categories, active and inactive. GetAllRiskFactorReferencesActive depends on
    ''' that to find the inactive ones.
    ''' </summary>
    Public Function GetAgeCategories() As AgeCategories

        Dim ageCategories As New AgeCategories
        Try

            DBHelper.Search(AgeCategoryMapping.GetMappings, ageCategories)

            Return ageCategories

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same search as GetAgeCategories, limited to rows whose IsActive equals True.
    ''' </summary>
    Public Function GetAgeCategoriesActive() As AgeCategories

        Dim ageCategories As New AgeCategories
        Try
            Dim filters As New Filters
            filters.Add(New Filter("IsActive", OperatorType.Equal, True), ComparerType.[And])

            DBHelper.Search(AgeCategoryMapping.GetMappings, ageCategories, filters)

            Return ageCategories

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Only new categories get a SortValue, always 9. An existing category keeps the SortValue it
    ''' already has.
    ''' </summary>
    Public Function SaveAgeCategory(ByVal ageCategory As AgeCategory) As AgeCategory
        Try
            'Set SortValue to 9 for new AgeCategory
            If ageCategory.IsNew Then
                ageCategory.SortValue = 9
            End If
            DBHelper.Save(ageCategory)
            Return ageCategory
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the category directly. Risk factor references that use it are not checked or removed
    ''' here.
    ''' </summary>
    Public Sub DeleteAgeCategory(ByVal ageCategory As AgeCategory)
        Try
            DBHelper.Delete(ageCategory)
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
#End Region

#Region "StateUseCode"
    ''' <summary>
    ''' Deletes the state use code directly, without loading it first.
    ''' </summary>
    Public Sub DeleteStateUseCode(ByVal stateUseCode As StateUseCode)
        Try
            DBHelper.Delete(stateUseCode)
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns every fixed location item, unfiltered.
    ''' </summary>
    Public Function GetFixedLocationListItems() As FixedLocationListItems

        Dim fixedLocationListItems As New FixedLocationListItems
        Try
            DBHelper.Search(FixedLocationListItemMapping.GetMappings, fixedLocationListItems)

            Return fixedLocationListItems

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns all health facilities. The return comes after the Finally block, so the connection
    ''' is already handled by then.
    ''' </summary>
    Public Function GetHealthFacilities() As HealthFacilities

        Dim healthFacilities As New HealthFacilities
        Try
            DBHelper.Search(HealthFacilityMapping.GetMappings, healthFacilities)
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return healthFacilities

    End Function

    ''' <summary>
    ''' Saves the code and returns the same instance the caller passed in.
    ''' </summary>
    Public Function SaveStateUseCode(ByVal stateUseCode As StateUseCode) As StateUseCode

        Try
            DBHelper.Save(stateUseCode)

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return stateUseCode
    End Function


#End Region

#Region "MedicalHomes"
    ''' <summary>
    ''' Returns every medical home, unfiltered.
    ''' </summary>
    Public Function GetMedicalHomeListItems() As MedicalHomes

        Dim medicalHomes As New MedicalHomes
        Try
            DBHelper.Search(MedicalHomeMapping.GetMappings, medicalHomes)

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return medicalHomes

    End Function
#End Region

#Region "LocalUseCode"

    ''' <summary>
    ''' Saves the caption and returns the same instance. No transaction is begun here.
    ''' </summary>
    Public Function SaveLocalUseCaption(ByVal localUseCaption As LocalUseCaption) As LocalUseCaption
        Try
            DBHelper.Save(localUseCaption)
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return localUseCaption
    End Function

    ''' <summary>
    ''' Saves the code and returns the same instance. No transaction is begun here.
    ''' </summary>
    Public Function SaveLocalUseCode(ByVal localUseCode As LocalUseCode) As LocalUseCode
        Try
            DBHelper.Save(localUseCode)
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return localUseCode
    End Function

    ''' <summary>
    ''' Returns only the captions whose AgencyId equals the argument; an agency with no captions
    ''' gives an empty collection.
    ''' </summary>
    Public Function GetLocalUseCaptions(agencyId As String) As LocalUseCaptions
        Dim localUseCaptions As New LocalUseCaptions
        Dim localUseCodeFilters As New Filters

        Try
            localUseCodeFilters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.[And])

            DBHelper.Search(LocalUseCaptionMapping.GetMappings, localUseCaptions, localUseCodeFilters)
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return localUseCaptions
    End Function

    ''' <summary>
    ''' Returns only the codes whose CaptionId equals the argument, which is the usual way to list
    ''' the codes under one caption.
    ''' </summary>
    Public Function GetLocalUseCodes(captionId As String) As LocalUseCodes
        Dim localUseCodes As New LocalUseCodes
        Dim localUseCodeFilters As New Filters

        Try
            localUseCodeFilters.Add(New Filter("CaptionId", OperatorType.Equal, captionId), ComparerType.[And])

            DBHelper.Search(LocalUseCodeMapping.GetMappings, localUseCodes, localUseCodeFilters)
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return localUseCodes
    End Function

#End Region

End Class
