' Each public method here is a thin switch between two data sources. When IsOnLine is true it
' calls the matching method on ServiceInstance.ParticipantServices; otherwise it builds a local
' ParticipantManager, calls the method of the same purpose and drops the manager afterwards.
' Online answers come back as XML strings, DataSets, DataTables or plain values. XML is turned
' into the typed return object by DataSetTranslator with ReadXml, by the BPDS Translator through
' ReadXMLResponse or fromXML, or by Common.Utilities.FromXMLToObject. No method keeps state
' between calls apart from reading IsOnLine and ServiceInstance, and none needs another to run
' first. Exceptions raised in either branch are passed on to the caller rather than handled here.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Web
Imports System.Web.Mail
Imports WIC.Common.ObjectTranslator
Imports WIC.BatchProcess
Imports WIC.Participant
Imports WIC.Inventory
Imports DRALENIA.BPDS.DataAccess


Partial Public Class ParticipantServicesAgent
    Inherits ServiceAgentBase

#Region " Adjunctive Eligibility Contact "
    ''' <summary>
    ''' Returns the adjunctive eligibility contact dataset, which takes no filter arguments. Online,
    ''' the service sends the dataset as an XML string that is checked and read into a new typed
    ''' dataset. Offline, the manager's dataset is returned as built.
    ''' </summary>
    Public Function GetAdjunctiveIDsFromContacts() As dsAdjEligibilityContact

        Dim dsIncomeContactAdjunctive As New dsAdjEligibilityContact()

        Try
            If IsOnLine Then
                Dim d As New WIC.Common.DataSetTranslator
                Dim objData As String = ServiceInstance.ParticipantServices.GetAdjunctiveIDsFromContacts
                ' The string goes through CheckForException before ReadXml, so anything that check
                ' rejects is raised here and never reaches the dataset.
                d.CheckForException(objData)
                Dim reader As New StringReader(objData)
                ' ReadXml fills the typed dataset created above, so the rows land in the typed
                ' INCOMECONTACTADJUNCTIVEITEM table that the loop below walks.
                dsIncomeContactAdjunctive.ReadXml(reader)
                ' used to fix time zone issues.
                For Each row As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow In dsIncomeContactAdjunctive.INCOMECONTACTADJUNCTIVEITEM.Rows
                    ' Taking only the date part drops the time of day, so 14:30 on
                    ' a given day becomes 00:00 that same day. A row whose SCREENDATE is null
                    ' throws on the typed read.
                    row.SCREENDATE = row.SCREENDATE.Date
                Next
                ' The caller gets the same dataset that was read, now with every SCREENDATE at
                ' midnight.
                Return dsIncomeContactAdjunctive
            Else
                Dim participantMgr As New ParticipantManager
                dsIncomeContactAdjunctive = participantMgr.GetAdjunctiveIDsFromContacts()
                ' Setting the manager to Nothing only drops this local reference; the same step
                ' follows each offline call in this class.
                participantMgr = Nothing
                Return dsIncomeContactAdjunctive
            End If

        Catch ex As Exception
            ' Errors from the service call, CheckForException, ReadXml or the date loop all leave
            ' through here.
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' This method will save AdjunctiveEligibilityContact data to the database.
    ''' </summary>     
    Public Function SaveAdjunctiveEligibilityContact(ByVal dsAdjEligibilityContact As WIC.Participant.dsAdjEligibilityContact) As WIC.Participant.dsAdjEligibilityContact
        ' Three datasets are used: an untyped copy to send, the untyped reply, and a typed dataset
        ' that is handed back to the caller.
        Dim dsAdjEligibilityContactData As New DataSet
        Dim dsAdjEligibilityContactReturn As New DataSet
        Dim dsAdjEligibilityContactParameter As New WIC.Participant.dsAdjEligibilityContact

        Try
            If IsOnLine Then
                ' Merge copies the caller's tables and rows into a plain DataSet, which is what
                ' the service call takes; the caller's own dataset is not changed by this copy.
                dsAdjEligibilityContactData.Merge(dsAdjEligibilityContact)
                dsAdjEligibilityContactReturn = ServiceInstance.ParticipantServices.SaveAdjunctiveEligibilityContact(dsAdjEligibilityContactData)
                ' Merging the reply into a fresh typed dataset matches tables by name, so the
                ' caller gets typed rows again; Merge's default missing-schema action adds any
                ' table the typed schema lacks.
                dsAdjEligibilityContactParameter.Merge(dsAdjEligibilityContactReturn)
                Return dsAdjEligibilityContactParameter

            Else
                Dim participantMgr As New ParticipantManager
                ' Offline, the typed dataset is passed straight to the manager and its result
                ' returned, with no Merge copies in between.
                dsAdjEligibilityContactParameter = participantMgr.SaveAdjunctiveEligibilityContact(dsAdjEligibilityContact)
                participantMgr = Nothing
                Return dsAdjEligibilityContactParameter
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    'Getting complete adjunctive eligibility  Contact Details Based on Floor level Topic
    Public Function GetAdjEligContactByHouseholdId(ByVal householdId As String, ByVal screenDate As Date) As WIC.Participant.dsAdjEligibilityContact
        ' This follows the GetAdjunctiveIDsFromContacts flow, but householdId and screenDate are
        ' forwarded to the service or the manager.
        Dim dsAdjEligibilityContact As New WIC.Participant.dsAdjEligibilityContact

        Try
            If IsOnLine Then
                Dim d As New WIC.Common.DataSetTranslator
                ' screenDate is sent with whatever time part the caller gave it; only the returned
                ' SCREENDATE values are cut back to the date.
                Dim objData As String = ServiceInstance.ParticipantServices.GetAdjEligContactByHouseholdId(householdId, screenDate)
                d.CheckForException(objData)
                Dim reader As New StringReader(objData)
                dsAdjEligibilityContact.ReadXml(reader)
                ' used to fix time zone issues.
                For Each row As WIC.Participant.dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow In dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM.Rows
                    ' This is the same time-dropping step as in
                    ' GetAdjunctiveIDsFromContacts. The offline branch returns the manager's dates
                    ' without that step.
                    row.SCREENDATE = row.SCREENDATE.Date
                Next
                Return dsAdjEligibilityContact
            Else
                Dim participantMgr As New ParticipantManager
                ' VB resolves member names without regard to case, so
                ' GetAdjEligContactByHouseHoldId is the manager's method of the same name.
                dsAdjEligibilityContact = participantMgr.GetAdjEligContactByHouseHoldId(householdId, screenDate)
                participantMgr = Nothing
                Return dsAdjEligibilityContact
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' This method will get complete adjunctive eligibility (Risk, Medical Report, Visit, SubstanceAbuse,Headstart and Wic Nutrition Services)contact details
    ''' </summary>
    ''' <param name="householdId"></param>
    ''' <param name="ScreenDate"></param>       
    ''' <returns>dsAdjEligibilityContact Dataset</returns>
    ''' <remarks></remarks> 
    Public Function GetAdjEligContactForHousehold(ByVal householdId As String, ByVal ScreenDate As Date) As WIC.Participant.dsAdjEligibilityContact
        ' Apart from the service and manager method it calls, this matches
        ' GetAdjEligContactByHouseholdId, including the online-only date trimming.
        Dim dsAdjEligibilityContact As New WIC.Participant.dsAdjEligibilityContact

        Try
            If IsOnLine Then
                Dim d As New WIC.Common.DataSetTranslator
                Dim objData As String = ServiceInstance.ParticipantServices.GetAdjEligContactForHousehold(householdId, ScreenDate)
                d.CheckForException(objData)
                Dim reader As New StringReader(objData)
                dsAdjEligibilityContact.ReadXml(reader)
                ' used to fix time zone issues.
                For Each row As WIC.Participant.dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow In dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM.Rows
                    ' This is the same time-dropping step as above, applied only to online
                    ' results.
                    row.SCREENDATE = row.SCREENDATE.Date
                Next
                Return dsAdjEligibilityContact
            Else
                Dim participantMgr As New ParticipantManager
                dsAdjEligibilityContact = participantMgr.GetAdjEligContactForHousehold(householdId, ScreenDate)
                participantMgr = Nothing
                Return dsAdjEligibilityContact
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

    Public Function ResolveEBTPendting(ByVal householdID As String, ByVal clinicId As String, ByVal agencyId As String) As WIC.Common.Utilities.EBTIssuanceReturnCode
        ' EBTUnknownError is only the starting value; both branches overwrite it before returning.
        Dim issuanceReturnCode As WIC.Common.Utilities.EBTIssuanceReturnCode = WIC.Common.Utilities.EBTIssuanceReturnCode.EBTUnknownError

        Try

            If IsOnLine Then
                Dim objData As String = ServiceInstance.ParticipantServices.ResolveEBTPending(householdID, clinicId, agencyId)
                ' CInt parses the service's text, so "3" becomes 3 and is stored as the enum value
                ' 3 even if no named member has that value. A non-numeric reply throws
                ' InvalidCastException, which is passed on.
                issuanceReturnCode = CInt(objData)
                Return issuanceReturnCode

            Else
                Dim ParticipantManager As New ParticipantManager
                ' Offline, the manager already returns the enum type, so no parsing is needed.
                issuanceReturnCode = ParticipantManager.ResolveEBTPending(householdID, clinicId, agencyId)
                ParticipantManager = Nothing
                Return issuanceReturnCode
            End If

        Catch exp As Exception
            Throw exp

        End Try
    End Function
    ''' <summary>
    ''' Returns a Boolean for the household and screen date. Online, the answer is decoded from XML
    ''' text. Offline, the manager's Boolean is used directly.
    ''' </summary>
    Public Function DoesPregnantOrInfantHasMedicaid(ByVal householdid As String, ByVal screenDate As DateTime) As Boolean
        Dim isMedicaid As Boolean
        Dim xmlTranslator As DRALENIA.BPDS.DataAccess.Translator

        Try
            If IsOnLine Then

                xmlTranslator = New DRALENIA.BPDS.DataAccess.Translator
                Dim exceptionTypeName As String = String.Empty
                Dim exceptionMessage As String = String.Empty
                Dim xmlStr As String = ServiceInstance.ParticipantServices.DoesPregnantOrInfantHasMedicaid(householdid, screenDate)
                Dim error_message As String = String.Empty
                ' fromXML decodes the response into the string passed to it; despite its name,
                ' error_message carries the answer.
                xmlTranslator.fromXML(xmlStr, error_message)
                ' Assigning the string to a Boolean uses VB's implicit conversion. "True" or
                ' "False" in any letter case convert directly, and numeric text converts with zero
                ' as False. Any other text throws InvalidCastException.
                isMedicaid = error_message
                xmlTranslator = Nothing

            Else

                Dim ParticipantManager As New ParticipantManager
                isMedicaid = ParticipantManager.DoesPregnantOrInfantHasMedicaid(householdid, screenDate)
                ParticipantManager = Nothing

            End If
        Catch exp As Exception
            Throw exp

        End Try

        ' The single return after the Try serves both branches.
        Return isMedicaid

    End Function

    ''' <summary>
    ''' Returns a postpartum ID string for a state WIC ID. Online, the string is decoded from XML by
    ''' fromXML into NewPostpartumId, then copied to the result.
    ''' </summary>
    Public Function GetPostpartumId(ByVal statewicid As String) As String
        Dim postpartumId As String = String.Empty
        Dim xmlTranslator As DRALENIA.BPDS.DataAccess.Translator
        Try
            If IsOnLine Then
                xmlTranslator = New DRALENIA.BPDS.DataAccess.Translator
                Dim exceptionTypeName As String = String.Empty
                Dim exceptionMessage As String = String.Empty
                Dim xmlStr As String = ServiceInstance.ParticipantServices.GetPostpartumId(statewicid)
                Dim NewPostpartumId As String = String.Empty
                xmlTranslator.fromXML(xmlStr, NewPostpartumId)
                postpartumId = NewPostpartumId
                xmlTranslator = Nothing
            Else
                Dim ParticipantManager As New ParticipantManager
                postpartumId = ParticipantManager.GetPostpartumId(statewicid)
                ParticipantManager = Nothing
            End If
        Catch exp As Exception
            Throw exp
        End Try
        Return postpartumId
    End Function


#Region " Educational Topics "
    ''' <summary>
    ''' This method gets work on site eductaion topics code and description
    ''' </summary>
    ''' <returns></returns>     
    Public Function GetWorkOnSiteEducationTopics() As EducationTopics
        ' Gets education topics with no filter. Online, ReadXMLResponse is handed the
        ' EducationTopics created here together with the response text. Offline, the manager's
        ' object replaces that instance.
        Dim dataObject As String
        Dim xmlTranslator As DRALENIA.BPDS.DataAccess.Translator
        Dim educationTopics As New EducationTopics

        Try
            If IsOnLine Then
                xmlTranslator = New DRALENIA.BPDS.DataAccess.Translator
                Dim exceptionType As String = String.Empty
                Dim exceptionMessage As String = String.Empty
                dataObject = ServiceInstance.ParticipantServices.GetWorkOnSiteEducationTopics()
                ' The two exception strings are passed to ReadXMLResponse but are not read again
                ' here.
                xmlTranslator.ReadXMLResponse(dataObject, educationTopics, exceptionMessage, exceptionType)
                xmlTranslator = Nothing
            Else
                Dim ParticipantManager As New ParticipantManager
                educationTopics = ParticipantManager.GetWorkOnSiteEducationTopics
                ParticipantManager = Nothing
            End If
            Return educationTopics
        Catch exp As Exception
            Throw exp
        End Try
    End Function

    ''' <summary>
    ''' Same flow as GetWorkOnSiteEducationTopics; the four filter arguments are forwarded unchanged
    ''' to whichever branch runs.
    ''' </summary>
    Public Function GetSecondaryEducationTopics(ByVal contactMethod As String, ByVal contactType As String, ByVal wicStatus As String, ByVal active As Boolean) As EducationTopics
        Dim educationTopics As New EducationTopics
        Dim xmlTranslator As DRALENIA.BPDS.DataAccess.Translator
        Dim dataObject As String

        Try
            If IsOnLine Then
                xmlTranslator = New DRALENIA.BPDS.DataAccess.Translator
                Dim exceptionTypeName As String = String.Empty
                Dim exceptionMessage As String = String.Empty
                dataObject = ServiceInstance.ParticipantServices.GetSecondaryEducationTopics(contactMethod, contactType, wicStatus, active)
                xmlTranslator.ReadXMLResponse(dataObject, educationTopics, exceptionMessage, exceptionTypeName)
                xmlTranslator = Nothing
            Else
                Dim participantManager As New ParticipantManager
                educationTopics = participantManager.GetSecondaryEducationTopics(contactMethod, contactType, wicStatus, active)
                participantManager = Nothing
            End If
            Return educationTopics
        Catch exp As Exception
            Throw exp
        End Try
    End Function
#End Region
#Region " Organization "

    Public Function GetOrganization(ByVal organizationId As Integer) As Organization
        Dim xmlData As String
        Dim exceptionTypeName As String
        Dim exceptionMessage As String
        Dim o As New Organization

        Try
            ' Only zero is rejected, so a negative ID goes on to the service or manager. The plain
            ' Exception raised here is passed on by the Catch below.
            If organizationId = 0 Then
                Throw New Exception("OrganizationId is required. Operation cancelled.")
            End If

            If IsOnLine Then
                exceptionMessage = String.Empty
                exceptionTypeName = String.Empty
                xmlData = ServiceInstance.ParticipantServices.GetOrganization(organizationId)

                ' An empty reply skips translation, so the caller gets the freshly built
                ' Organization with its default values rather than an error.
                If xmlData.Length > 0 Then
                    Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                    translator.ReadXMLResponse(xmlData, o, exceptionMessage, exceptionTypeName)
                    translator = Nothing
                End If
                Return o
            Else
                Dim mgr As New ParticipantManager
                o = mgr.GetOrganization(organizationId)
                mgr = Nothing
                Return o
            End If
        Catch exp As Exception
            Throw exp
        End Try
    End Function
#End Region

#Region " Medical Provider and Medical Clinic "
    Public Function GetMedicalClinics(ByVal AgencyID As String, ByVal Active As Boolean) As MedicalClinics
        Dim xmlData As String
        Dim exceptionTypeName As String
        Dim exceptionMessage As String
        Dim mc As New MedicalClinics

        Try
            ' VB string equality treats Nothing as equal to an empty string, so a null AgencyID is
            ' rejected here as well as "".
            If AgencyID = String.Empty Then
                Throw New Exception("AgencyID is required. Operation cancelled.")
            End If
            If IsOnLine Then
                exceptionMessage = String.Empty
                exceptionTypeName = String.Empty
                xmlData = ServiceInstance.ParticipantServices.GetMedicalClinics(AgencyID, Active)
                ' An empty reply returns the new, empty MedicalClinics collection.
                If xmlData.Length > 0 Then
                    Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                    translator.ReadXMLResponse(xmlData, mc, exceptionMessage, exceptionTypeName)
                    translator = Nothing
                End If
                Return mc
            Else
                Dim mgr As New ParticipantManager
                mc = mgr.GetMedicalClinics(AgencyID, Active)
                mgr = Nothing
                Return mc
            End If
        Catch exp As Exception
            Throw exp
        End Try
    End Function
    Public Function GetMedicalProviders(ByVal AgencyID As String, ByVal Active As Boolean) As MedicalProviders
        Dim xmlData As String
        Dim exceptionTypeName As String
        Dim exceptionMessage As String
        Dim mp As New MedicalProviders

        Try
            ' As in GetMedicalClinics, both Nothing and "" fail this check before any call is
            ' made.
            If AgencyID = String.Empty Then
                Throw New Exception("AgencyID is required. Operation cancelled.")
            End If
            If IsOnLine Then
                exceptionMessage = String.Empty
                exceptionTypeName = String.Empty
                xmlData = ServiceInstance.ParticipantServices.GetMedicalProviders(AgencyID, Active)
                ' An empty reply leaves the new, empty MedicalProviders collection as the result.
                If xmlData.Length > 0 Then
                    Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                    translator.ReadXMLResponse(xmlData, mp, exceptionMessage, exceptionTypeName)
                    translator = Nothing
                End If
                Return mp
            Else
                Dim mgr As New ParticipantManager
                mp = mgr.GetMedicalProviders(AgencyID, Active)
                mgr = Nothing
                Return mp
            End If
        Catch exp As Exception
            Throw exp
        End Try
    End Function
    Public Function GetMedicalClinic(ByVal MedicalClinicId As Integer) As MedicalClinic
        Dim xmlData As String
        Dim exceptionTypeName As String
        Dim exceptionMessage As String
        Dim mc As New MedicalClinic

        Try
            ' Zero is refused up front, as in GetOrganization; other values, including negatives,
            ' are passed through.
            If MedicalClinicId = 0 Then
                Throw New Exception("MedicalClinicId is required. Operation cancelled.")
            End If
            If IsOnLine Then
                exceptionMessage = String.Empty
                exceptionTypeName = String.Empty
                xmlData = ServiceInstance.ParticipantServices.GetMedicalClinic(MedicalClinicId)

                ' An empty reply returns the MedicalClinic built at the top of the method,
                ' unfilled.
                If xmlData.Length > 0 Then
                    Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                    translator.ReadXMLResponse(xmlData, mc, exceptionMessage, exceptionTypeName)
                    translator = Nothing
                End If
                Return mc
            Else
                Dim mgr As New ParticipantManager
                mc = mgr.GetMedicalClinic(MedicalClinicId)
                mgr = Nothing
                Return mc
            End If
        Catch exp As Exception
            Throw exp
        End Try
    End Function
    Public Function GetMedicalProvider(ByVal MedicalProviderId As Integer) As MedicalProvider
        Dim xmlData As String
        Dim exceptionTypeName As String
        Dim exceptionMessage As String
        Dim mp As New MedicalProvider

        Try
            ' Same zero guard as GetMedicalClinic, applied to the provider ID.
            If MedicalProviderId = 0 Then
                Throw New Exception("MedicalProviderId is required. Operation cancelled.")
            End If
            If IsOnLine Then
                exceptionMessage = String.Empty
                exceptionTypeName = String.Empty
                xmlData = ServiceInstance.ParticipantServices.GetMedicalProvider(MedicalProviderId)
                ' With an empty reply, the unfilled MedicalProvider built above is returned.
                If xmlData.Length > 0 Then
                    Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                    translator.ReadXMLResponse(xmlData, mp, exceptionMessage, exceptionTypeName)
                    translator = Nothing
                End If
                Return mp
            Else
                Dim mgr As New ParticipantManager
                mp = mgr.GetMedicalProvider(MedicalProviderId)
                mgr = Nothing
                Return mp
            End If
        Catch exp As Exception
            Throw exp
        End Try
    End Function
    ''' <summary>
    ''' Unlike GetMedicalClinic, this method does not check the ID first, so zero is sent on like
    ''' any other value.
    ''' </summary>
    Public Function IsMedicalClinicInUse(ByVal MedicalClinicId As Integer) As Boolean
        Dim bIsMedicalClinicInUse As Boolean = False
        Dim xmlData As String
        Dim exceptionTypeName As String
        Dim exceptionMessage As String

        Try
            If IsOnLine Then
                exceptionMessage = String.Empty
                exceptionTypeName = String.Empty
                xmlData = ServiceInstance.ParticipantServices.IsMedicalClinicInUse(MedicalClinicId)
                ' An empty reply skips translation, so the initial False is returned.
                If xmlData.Length > 0 Then
                    Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                    translator.ReadXMLResponse(xmlData, bIsMedicalClinicInUse, exceptionMessage, exceptionTypeName)
                    translator = Nothing
                End If
                Return bIsMedicalClinicInUse
            Else
                Dim mgr As New ParticipantManager
                bIsMedicalClinicInUse = mgr.IsMedicalClinicInUse(MedicalClinicId)
                mgr = Nothing
                Return bIsMedicalClinicInUse
            End If
        Catch exp As Exception
            Throw exp
        End Try
    End Function

    Public Function IsMedicalProviderInUse(ByVal MedicalProviderId As Integer) As Boolean
        Dim bIsMedicalProviderInUse As Boolean = False

        Try
            If IsOnLine Then
                Return bIsMedicalProviderInUse
            Else
                Dim mgr As New ParticipantManager
                ' Offline, the manager decides whether the provider is in use, and its Boolean is
                ' returned unchanged.
                bIsMedicalProviderInUse = mgr.IsMedicalProviderInUse(MedicalProviderId)
                mgr = Nothing
                Return bIsMedicalProviderInUse
            End If
        Catch exp As Exception
            Throw exp
        End Try
    End Function
#End Region

#Region " EBT "
    ''' <summary>
    ''' gets EBT pending houseHolds
    ''' </summary>
    ''' <param name="IsComplianceBuy"></param>
    ''' <returns>data table</returns>
    ''' <remarks></remarks>
    Public Function GetEBTPendingHouseHolds(ByVal IsComplianceBuy As Boolean) As DataTable
        Dim pendingHouseHolds As DataTable

        Try
            If IsOnLine Then
                ' The service returns a DataTable directly, so no XML translation step is
                ' involved; IsComplianceBuy is forwarded unchanged.
                pendingHouseHolds = ServiceInstance.ParticipantServices.GetEBTPendingHouseHolds(IsComplianceBuy)
                Return pendingHouseHolds
            Else
                Dim ParticipantManager As New ParticipantManager
                ' The manager's method puts the words in a different order
                ' (GetPendingEBTHouseHolds) but receives the same flag.
                pendingHouseHolds = ParticipantManager.GetPendingEBTHouseHolds(IsComplianceBuy)
                Return pendingHouseHolds
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region " Outstanding Checks "
    ''' <summary>
    ''' Return whether or not particpant has any outstanding checks
    ''' </summary>
    ''' <param name="StateWicID">StateWicID</param>
    ''' <returns>true/false</returns>
    ''' <remarks></remarks>
    Public Function HasOutstandingChecks(ByVal StateWicID As String) As Boolean

        Try
            If IsOnLine Then
                ' The service's Boolean is returned directly, without any XML decoding.
                Return ServiceInstance.ParticipantServices.HasOutstandingChecks(StateWicID)
            Else
                Dim mgr As New ParticipantManager
                Dim bReturn As Boolean = mgr.HasOutstandingChecks(StateWicID)
                mgr = Nothing
                Return bReturn
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Function
#End Region

#Region " Postpartum "
    Public Function GetPostpartum(ByVal postpartumId As Integer) As Postpartum
        Dim xmlData As String
        Dim postpartum As New Postpartum
        Dim exceptionTypeName As String
        Dim exceptionMessage As String

        Try
            If IsOnLine Then
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                exceptionMessage = String.Empty
                exceptionTypeName = String.Empty
                xmlData = ServiceInstance.ParticipantServices.GetPostpartum(postpartumId)
                ' Unlike the organization and medical lookups, this path has no ID check and no
                ' length check; every reply goes to ReadXMLResponse.
                translator.ReadXMLResponse(xmlData, postpartum, exceptionMessage, exceptionTypeName)
                translator = Nothing
            Else
                Dim participantManager As New ParticipantManager
                postpartum = participantManager.GetPostpartum(postpartumId)
                participantManager = Nothing
            End If

            Return postpartum

        Catch exp As Exception
            Throw exp
        End Try

    End Function
    ''' <summary>
    ''' Determines if the given risk factor came from somewhere other than the given state wic id.
    ''' </summary>
    ''' <remarks>
    ''' The state wic id parameter can be either the withdrawnApp or the existing withdrawn certification
    ''' 
    ''' For Example: 
    ''' If I clone a SSC1 easy cert, I'll then have a SSC4 create app document that came from a SSC1. 
    ''' </remarks>
    Public Function IsRiskFactorFromPreviousCert(ByVal stateWicId As String, ByVal riskFactorId As String) As Boolean

        Try
            If IsOnLine Then
                ' Both arguments are forwarded unchanged, and the Boolean comes back directly from
                ' whichever branch runs.
                Return ServiceInstance.ParticipantServices.IsRiskFactorFromPreviousCert(stateWicId, riskFactorId)
            Else
                Dim participantMgr As New ParticipantManager
                Dim bReturn As Boolean = participantMgr.IsRiskFactorFromPreviousCert(stateWicId, riskFactorId)
                participantMgr = Nothing
                Return bReturn
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region

#Region "Postpartum"
    ''' <summary>
    ''' Determines if the state wic id's postpartum record is set during the gestational period
    ''' (pregnancy -> breastfeeding end).
    ''' </summary>
    ''' <remarks>
    ''' For Example: 
    ''' If I clone a SSC1 easy cert, I'll then have a SSC4 create app document that came from a SSC1. 
    ''' </remarks>
    Public Function IsGestationalDiabetesColumnSetFromPreviousCert(ByVal stateWicId As String) As Boolean

        Try
            If IsOnLine Then
                ' This is a pass-through like IsRiskFactorFromPreviousCert, taking only the state
                ' WIC ID.
                Return ServiceInstance.ParticipantServices.IsGestationalDiabetesColumnSetFromPreviousCert(stateWicId)
            Else
                Dim participantMgr As New ParticipantManager
                Dim bReturn As Boolean = participantMgr.IsGestationalDiabetesColumnSetFromPreviousCert(stateWicId)
                participantMgr = Nothing
                Return bReturn
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region

#Region " Lock "

    Public Function CheckForHouseholdLock(ByVal householdId As String, ByVal stateWicId As String, ByVal userId As String, ByVal machineId As String) As DataSet
        ' The empty DataSet created here is replaced in both branches, so it is never what the
        ' caller receives. Whatever the lock check reports is in the tables of the service's or
        ' manager's DataSet.
        Dim bIsLocked As New DataSet()

        Try
            If IsOnLine Then
                ' All four identifiers (household, state WIC ID, user and machine) are sent
                ' unchanged.
                bIsLocked = ServiceInstance.ParticipantServices.CheckForHouseholdLock(householdId, stateWicId, userId, machineId)
                Return bIsLocked
            Else
                Dim participantmgr As New ParticipantManager
                bIsLocked = participantmgr.CheckForHouseholdLock(householdId, stateWicId, userId, machineId)
                participantmgr = Nothing
                Return bIsLocked
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Public Function UnlockHousehold(ByVal householdId As String, ByVal benefitsIssued As Boolean) As Boolean
        Try
            If IsOnLine Then
                ' benefitsIssued is forwarded together with the household ID, and the Boolean
                ' result is returned as received.
                Return ServiceInstance.ParticipantServices.UnlockHousehold(householdId, benefitsIssued)
            Else
                Dim participantmgr As New ParticipantManager

                Dim bReturn As Boolean = participantmgr.UnlockHousehold(householdId, benefitsIssued)

                participantmgr = Nothing

                Return bReturn

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetLockedHouseholds(ByVal agencyId As String) As DataSet
        ' As in CheckForHouseholdLock, this starting DataSet is overwritten by both branches
        ' before it is returned.
        Dim dataset As New DataSet()

        Try
            If IsOnLine Then
                dataset = ServiceInstance.ParticipantServices.GetLockedHouseholds(agencyId)
                Return dataset
            Else
                Dim participantMgr As New ParticipantManager
                dataset = participantMgr.GetLockedHouseholds(agencyId)
                participantMgr = Nothing
                Return dataset
            End If
        Catch exp As Exception
            Throw exp
        End Try
    End Function

#End Region

#Region " Unduplicated Reported Participant Reports "
    ''' <summary>
    ''' Load unduplicated participant data report
    ''' </summary>
    '''<returns>dsUnduplicatedParticipantReportData</returns>
    ''' <remarks></remarks> 
    Public Function LoadUnduplicatedReportedParticipantData(ByVal ReportBy As UnduplicatedReportedParticipants.ReportByEnum, _
                                                            ByVal ReportingCYM As String, _
                                                            ByVal GranteeIDs As String, _
                                                            ByVal AgencyIDs As String, _
                                                            ByVal ClinicIDs As String) As dsUnduplicatedParticipantReportData

        Dim xmlData As String
        Dim dataSet As New dsUnduplicatedParticipantReportData
        Dim dataSet1 As dsUnduplicatedParticipantReportData
        Try
            If IsOnLine Then
                ' CInt(ReportBy) sends the enum's underlying integer. The grantee, agency and
                ' clinic ID lists go as single strings, in whatever format the caller built them.
                xmlData = ServiceInstance.ParticipantServices.LoadUnduplicatedReportedParticipantData(CInt(ReportBy), ReportingCYM, GranteeIDs, AgencyIDs, ClinicIDs)
                dataSet1 = New dsUnduplicatedParticipantReportData
                ' FromXMLToObject is given the typed dataset's Type and returns an Object, cast
                ' back with CType. The instance made on the previous line only supplies GetType
                ' and is then replaced.
                dataSet1 = CType(Common.Utilities.FromXMLToObject(xmlData, dataSet1.GetType), dsUnduplicatedParticipantReportData)
                ' Load reads the decoded dataset through a DataTableReader and puts its first
                ' result set into the table named UndupParticipation. LoadOption.Upsert writes
                ' incoming values as current values, so into this new, empty dataset every row is
                ' added.
                dataSet.Load(dataSet1.CreateDataReader(), LoadOption.Upsert, New String() _
                            {"UndupParticipation"})
                Return dataSet
            Else
                Dim participantMgr As New ParticipantManager

                dataSet = participantMgr.LoadUnduplicatedReportedParticipantData(ReportBy, ReportingCYM, GranteeIDs, AgencyIDs, ClinicIDs)
                participantMgr = Nothing
                Return dataSet
            End If
        Catch ex As Exception
            ' A bare Throw passes the same exception on with its original stack trace.
            Throw
        End Try
    End Function
#End Region

    Public Function GetSignature(ByVal householdid As String, ByVal userid As String) As StaffESignature
        ' The manager and translator are created before the branch, so both exist whichever path
        ' runs; the Finally block clears both references on success or error.
        Dim mgr As New ParticipantManager
        Dim Data As String
        Dim obj As StaffESignature
        Dim exceptionTypeName As String
        Dim exceptionMessage As String
        Dim xmlMgr As New DRALENIA.BPDS.DataAccess.Translator
        exceptionMessage = String.Empty
        exceptionTypeName = String.Empty
        obj = New StaffESignature
        Try
            If IsOnLine Then
                Data = ServiceInstance.ParticipantServices.GetSignature(householdid, userid)
                ' Trim makes a reply of only whitespace count as empty, so the caller gets a blank
                ' StaffESignature. A Nothing reply would throw NullReferenceException on Trim.
                If Data.Trim.Length > 0 Then
                    xmlMgr.ReadXMLResponse(Data, obj, exceptionMessage, exceptionTypeName)
                End If
            Else
                ' Offline, the manager's object replaces the blank one made above.
                obj = mgr.GetSignature(householdid, userid)
            End If
            Return obj
        Catch ex As Exception
            Throw ex
        Finally
            xmlMgr = Nothing
            mgr = Nothing
        End Try
    End Function


#Region " External ID "
    ''' <summary>
    ''' There is no Try here, so errors from either branch reach the caller directly.
    ''' </summary>
    Public Sub SaveExternalID(ByVal StateWicID As String, ByVal ExternalID As String)
        If IsOnLine Then
            Dim s As String = ServiceInstance.ParticipantServices.SaveExternalID(StateWicID, ExternalID)
            ' Online, the service's string reply is checked by CheckForException; nothing else is
            ' read from it.
            CheckForException(s)
        Else
            Dim mgr As New ParticipantManager
            ' Offline, the manager gets a third argument, the name of the current thread
            ' principal's identity, which the online call does not send.
            mgr.SaveExternalID(StateWicID, ExternalID, _
                System.Threading.Thread.CurrentPrincipal.Identity.Name)
            mgr = Nothing
        End If
    End Sub
#End Region

    ''' <summary>
    ''' isComplianceBuy defaults to False when omitted. This method has no Try, so errors go
    ''' straight to the caller.
    ''' </summary>
    Public Function IsEBTHouseholdAccountStatusActive(ByVal householdID As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String, Optional ByVal isComplianceBuy As Boolean = False) As Boolean
        Dim status As Boolean
        Dim data As String

        Dim translator As DRALENIA.BPDS.DataAccess.Translator
        If IsOnLine Then
            data = ServiceInstance.ParticipantServices.IsEBTHouseholdAccountStatusActive(householdID, computerName, clinicId, agencyId, isComplianceBuy)
            translator = New DRALENIA.BPDS.DataAccess.Translator
            ' fromXML decodes the reply into status, which is then returned. Offline, the
            ' manager's Boolean is used directly.
            translator.fromXML(data, status)
        Else
            Dim participantManager As New ParticipantManager
            status = participantManager.IsEBTHouseholdAccountStatusActive(householdID, computerName, clinicId, agencyId, isComplianceBuy)
        End If
        Return status
    End Function
End Class
