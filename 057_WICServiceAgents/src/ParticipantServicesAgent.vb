' Routes participant, certification, on-site list, risk factor, alert and health note requests to
' one of two back ends, chosen per call by the IsOnLine flag. When online, request objects are
' serialized to XML with a Translator, sent to ServiceInstance.ParticipantServices or
' CaseLoadServices, and the XML reply is read back into the same typed object or dataset the
' offline path returns. When offline, the same request goes straight to a local business object
' such as ParticipantManager, ParticipantSearch, CertificationHistory or a report class. The four
' public search methods all funnel into one shared Search call and differ only in the scope
' constant and which optional keys they fill. Errors are not swallowed: each method either has no
' handler or rethrows, and three report loaders also write the message to Logger first.
Imports WIC.Participant
Imports System.web
Imports System.web.services
Imports WIC.Common
Imports WIC.Security
Imports System.Data
Imports WIC.Inventory
Imports DRALENIA.BPDS.DataAccess
Imports WIC.CaseloadMgmt

Imports WIC.Finance
Imports System.IO

Partial Public Class ParticipantServicesAgent
    Inherits ServiceAgentBase


    ''' <summary>
    ''' Boolean flag that starts as False for every new agent instance.
    ''' </summary>
    Dim mSuspendBfHistoryEntries As Boolean = False

    ''' <summary>
    ''' Friend, so instances can only be created from inside this assembly; the base constructor
    ''' runs first.
    ''' </summary>
    Friend Sub New()
        MyBase.New()
    End Sub

    '******************************************************************************
    ' Search the statewic database for participants meeting the criteria entered.
    ' This function is used for searching a participant in a clinic and only
    ' conversion participants MUST have a valid clinicid.
    ' non 4 digit participants will not have a clinicId
    '******************************************************************************
    Public Function SearchClinic(ByVal agencyId As String, ByVal clinicid As String, ByVal statewicId As String, _
     ByVal householdId As String, ByVal lastName As String, ByVal firstName As String, _
     ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String, _
     ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As ParticipantListItems

        ' Scope constant SearchInClinic selects clinic-level matching. The eleventh argument is
        ' the appointment-date slot, filled only by SearchDailyAppointments, so an empty string is
        ' passed here.
        Return Search(SearchConstants.SearchInClinic, agencyId, clinicid, statewicId, householdId, lastName, firstName, _
        middleInitial, dateOfBirth, ssn, "", panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial)

    End Function

    '******************************************************************************
    ' Search the statewic database for participants shown on Local agency on site
    ' list from a request from a agencyid and cliniciid
    '******************************************************************************
    Public Function SearchOnSite(ByVal agencyId As String, ByVal clinicid As String _
     , ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String _
     , ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String _
     , ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As ParticipantListItems

        ' Although named for the on-site list, this passes the SearchAgency scope constant, so the
        ' shared Search call runs an agency-scoped query with the same keys as SearchClinic and no
        ' appointment date.
        Return Search(SearchConstants.SearchAgency, agencyId, clinicid, stateWicId, householdId, lastName, firstName, _
          middleInitial, dateOfBirth, ssn, "", panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial)

    End Function

    '******************************************************************************
    ' Search the statewic database for participants whose next appointment matches
    ' the appointment date that the user enters on the daily appointment list.
    '******************************************************************************
    Public Function SearchDailyAppointments(ByVal agencyId As String, ByVal clinicId As String _
     , ByVal stateWicId As String, ByVal householdId As String, ByVal lastName As String, ByVal firstName As String _
     , ByVal middleInitial As String, ByVal dateOfBirth As String, ByVal ssn As String _
     , ByVal apptdate As String _
     , ByVal panNumber As String, ByVal AuthRepLastName As String, ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As ParticipantListItems

        ' Only search entry point that fills the appointment-date slot, passing apptdate as the
        ' eleventh argument under the SearchInDailyAppointments scope.
        Return Search(SearchConstants.SearchInDailyAppointments, agencyId, clinicId, stateWicId, householdId, lastName, firstName, _
         middleInitial, dateOfBirth, ssn, apptdate, panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial)

    End Function

    '******************************************************************************
    ' Search the statewic database for participants meeting the criteria entered.
    ' This function is used for searching participants in statewide. Since no
    ' conversion information is available the clinicid is not used as a search key.
    '******************************************************************************
    Public Function SearchStatewide(ByVal agencyId As String, ByVal stateWicId As String, ByVal householdId As String, _
        ByVal lastName As String, ByVal firstName As String, ByVal middleInitial As String, _
        ByVal dateOfBirth As String, ByVal ssn As String, ByVal panNumber As String, ByVal AuthRepLastName As String, _
         ByVal AuthRepFirstName As String, ByVal AuthRepMiddleInitial As String) As ParticipantListItems

        ' Clinic id is forced to an empty string because statewide search takes no clinicid
        ' parameter; the appointment-date slot is also empty.
        Return Search(SearchConstants.SearchInStatewide, agencyId, "", stateWicId, householdId, lastName, firstName, _
        middleInitial, dateOfBirth, ssn, "", panNumber, AuthRepLastName, AuthRepFirstName, AuthRepMiddleInitial)

    End Function

    '******************************************************************************
    'LoadInfantFormulaIssuedByAge of dataset object and call the method to load the
    'dataset.
    '******************************************************************************
    Public Function LoadInfantFormulaIssuedByAge(ByVal Agencyid As String, ByVal ClinicID As String, ByVal participationDate As Integer, ByVal rby As WIC.Common.StateOfficeReportEnum) As WIC.CaseloadMgmt.dsInfantFormulaIssuedByAge2
        ' Any failure on either path is logged by message and then rethrown to the caller.
        Try

            ' Online path gets the report as an XML string and loads it into a fresh typed
            ' dataset; offline path builds the report locally.
            If IsOnLine Then
                Dim str As String = ServiceInstance.CaseLoadServices.LoadInfantFormulaIssueByAge(Agencyid, ClinicID, participationDate, rby)
                Dim ReportData As New dsInfantFormulaIssuedByAge2
                Dim myTranslator As New WIC.Common.DataSetTranslator
                ' The reply is checked for an embedded exception before parsing, so a server-side
                ' error surfaces as an exception instead of being loaded as report rows.
                myTranslator.CheckForException(str)
                Dim reader As New StringReader(str)
                ' ReadXml fills the typed dataset's tables from the XML text held by the
                ' StringReader.
                ReportData.ReadXml(reader)
                Return ReportData
            Else
                ' The report object is given an empty typed dataset to fill; its Dataset property
                ' returns that same dataset once loading finishes.
                Dim InfantFormulaIssuedByAge As New WIC.CaseloadMgmt.InfantFormulaIssuedByAge(New WIC.CaseloadMgmt.dsInfantFormulaIssuedByAge2)
                InfantFormulaIssuedByAge.LoadInfantFormulaIssuedByAge(Agencyid, ClinicID, participationDate, rby)
                Return InfantFormulaIssuedByAge.Dataset
            End If

        Catch ex As Exception
            Logger.Write(ex.Message)
            Throw ex
        End Try
    End Function

    '******************************************************************************
    ' GetCertificationHistory of dataset object and call the method to load the
    ' dataset.
    '******************************************************************************
    Public Function GetCertificationHistory(ByVal StateWicID As String) As WIC.Participant.dsCertificationHistory
        ' No try/catch here, so exceptions from either path reach the caller unlogged.
        If IsOnLine Then
            Dim str As String = ServiceInstance.ParticipantServices.GetCertificationHistory(StateWicID)
            ' Unlike LoadBMI and GetCertificationDetail, the reply skips CheckForException and is
            ' handed straight to ObjectTranslator.fromXML along with the target dataset type.
            Return WIC.Common.ObjectTranslator.fromXML(str, GetType(WIC.Participant.dsCertificationHistory))
        Else
            ' CertificationHistory fills the empty dataset it is built around, which is then
            ' returned.
            Dim certificationHistory As New WIC.Participant.CertificationHistory(New WIC.Participant.dsCertificationHistory)
            certificationHistory.GetCertificationHistory(StateWicID)
            Return certificationHistory.Dataset
        End If
    End Function

    '******************************************************************************
    'LoadBMI of dataset object and call the method to load the
    'dataset.
    '******************************************************************************
    Public Function LoadBMI(ByVal ReportingCYM As String) As WIC.Participant.dsWeightStatusBMIData
        ' Same pattern as LoadInfantFormulaIssuedByAge: check the XML for an exception, read it
        ' into a typed dataset, and log and rethrow on failure.
        Try
            If IsOnLine Then
                Dim str As String = ServiceInstance.ParticipantServices.LoadBMI(ReportingCYM)
                Dim BMIData As New WIC.Participant.dsWeightStatusBMIData
                Dim myTranslator As New WIC.Common.DataSetTranslator
                myTranslator.CheckForException(str)
                Dim reader As New StringReader(str)
                BMIData.ReadXml(reader)
                Return BMIData
            Else
                ' Offline, the reporting period goes to the constructor rather than to LoadBMI,
                ' which takes no arguments and fills the report's own Dataset.
                Dim WeightStatusBMIReport As New WIC.Participant.WeightStatusBMIReport(ReportingCYM)
                WeightStatusBMIReport.LoadBMI()
                Return WeightStatusBMIReport.Dataset
            End If
        Catch ex As Exception
            Logger.Write(ex.Message)
            Throw ex
        End Try
    End Function

    '******************************************************************************
    'GetCertificationDetail of dataset object and call the method to load the
    'dataset.
    '******************************************************************************
    Public Function GetCertificationDetail(ByVal CertificationID As Integer) As WIC.Participant.dsCertificationHistory
        ' Returns the same dsCertificationHistory type as GetCertificationHistory, but holds the
        ' detail for a single certification id.
        Try
            If IsOnLine Then
                Dim str As String = ServiceInstance.ParticipantServices.GetCertificationDetail(CertificationID)
                Dim Cert As New WIC.Participant.dsCertificationHistory
                Dim myTranslator As New WIC.Common.DataSetTranslator
                ' An exception carried in the reply is raised here, before ReadXml runs.
                myTranslator.CheckForException(str)
                Dim reader As New StringReader(str)
                Cert.ReadXml(reader)
                Return Cert
            Else
                Dim certificationHistory As New WIC.Participant.CertificationHistory(New WIC.Participant.dsCertificationHistory)
                ' Uses the same CertificationHistory class as the history call, but invokes its
                ' detail loader with the numeric id.
                certificationHistory.GetCertificationDetail(CertificationID)
                Return certificationHistory.Dataset
            End If
        Catch ex As Exception
            Logger.Write(ex.Message)
            Throw ex
        End Try
    End Function

    '***********************************************************************************************
    ' Purpose:      Method to get Next Appointment Details
    ' Calls Sub:    ServiceInstance.ParticipantServices.GetAppointmentDetail(sXMLin)
    '***********************************************************************************************
    Public Function GetAppointmentDetail(ByVal pli As WIC.Participant.ParticipantListItem) As ParticipantListItem
        ' sXMLin receives the serialized request. Despite its name, sXMLout holds the result
        ' object, created empty up front so the translator has an instance to fill.
        Dim sXMLin As String = String.Empty
        Dim sXMLout As ParticipantListItem = New ParticipantListItem()
        If IsOnLine Then
            Try
                ' load the request object pli into an xml string with the translator 
                Dim myTranslator As DRALENIA.BPDS.DataAccess.Translator = New Translator()
                ' toXML writes the serialized form of pli into sXMLin, which starts as an empty
                ' string.
                myTranslator.toXML(pli, sXMLin)
                Dim str As String = ServiceInstance.ParticipantServices.GetAppointmentDetail(sXMLin)
                ' Reads the service reply into the pre-created sXMLout ParticipantListItem.
                myTranslator.fromXML(str, sXMLout)
                myTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim oLocalCall As New ParticipantManager
                ' Offline, the manager's result replaces the empty item created at the top of the
                ' method.
                sXMLout = oLocalCall.GetAppointmentDetail(pli)
                oLocalCall = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' Online, this is the translator-filled item; offline, it is whatever ParticipantManager
        ' returned.
        Return sXMLout

    End Function

    '******************************************************************************
    'ToggleOnSite of dataset object and call the method to load the
    'dataset.
    '******************************************************************************
    Public Function ToggleOnSite(ByVal stateWicId As String, ByVal mOnPremisesDate As String, ByVal householdId As String) As Integer
        ' Both paths leave a string here that must hold an integer; it is converted when the
        ' method returns.
        Dim sXMLOut As String = String.Empty
        If IsOnLine Then
            Try
                Dim myTranslator As New Translator
                Dim str As String = ServiceInstance.ParticipantServices.ToggleOnSite(stateWicId, mOnPremisesDate, householdId)
                ' The service reply is translated into the string sXMLOut rather than into an
                ' object.
                myTranslator.fromXML(str, sXMLOut)
                myTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim oLocalCall As New ParticipantManager
                ' The offline manager's result is stored in the same string variable, so both
                ' paths share the final conversion.
                sXMLOut = oLocalCall.ToggleOnSite(stateWicId, mOnPremisesDate, householdId)
                oLocalCall = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        ' CInt throws if the text is empty or not numeric. For example, "1" becomes 1, while ""
        ' leaves the conversion to raise an InvalidCastException.
        Return CInt(sXMLOut)
    End Function

    '******************************************************************************
    ' Get the onsite list for the specified clinic id and/or agencyid.
    '******************************************************************************
    Public Function GetOnSiteList(ByVal clinicId As String, ByVal agencyId As String, ByVal showAllMembers As Boolean) As OnSiteListItems

        Dim onSiteListItems As New OnSiteListItems
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        ' ErrNumber and retMsg are out-parameters for ReadXMLResponse; their values are not
        ' checked afterwards.
        Dim ErrNumber As String = String.Empty
        Dim retMsg As String = String.Empty

        If IsOnLine Then
            Try
                ' Note the argument order: the service takes clinicId before agencyId, matching
                ' this method's own signature.
                Dim str As String = ServiceInstance.ParticipantServices.GetOnsiteList(clinicId, agencyId, showAllMembers)
                ' An empty reply is turned into an explicit exception, so callers never get a
                ' silently empty list from the online path.
                If (str <> "") Then
                    translator.ReadXMLResponse(str, onSiteListItems, ErrNumber, retMsg)
                Else
                    Throw New Exception("XML returned from WebService is empty ")
                End If
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantSearch As New WIC.Participant.ParticipantSearch
                ' Offline, the list is built by ParticipantSearch, not ParticipantManager, and
                ' replaces the empty collection created above.
                onSiteListItems = participantSearch.GetOnsiteList(clinicId, agencyId, showAllMembers)
                participantSearch = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return onSiteListItems
    End Function

    '******************************************************************************
    'Record the topic and time of group class education
    '******************************************************************************
    Public Function CreditGroupClass(ByRef onsiteListItems As WIC.Participant.OnSiteListItems, ByVal selectedTopics As Integer()) As Log
        ' Starts as an empty Log; the online path fills it from the reply, and the offline path
        ' replaces it with the manager's Log.
        Dim log As New Log
        Dim str As String
        ' Declared as ParticipantManager despite the name; it is only instantiated on the offline
        ' path.
        Dim participantSearch As WIC.Participant.ParticipantManager

        Try

            If IsOnLine Then

                Dim translator As DRALENIA.BPDS.DataAccess.Translator
                translator = New DRALENIA.BPDS.DataAccess.Translator
                Dim sXMLin As String = String.Empty
                Dim ErrNumber As String = String.Empty
                Dim retMsg As String = String.Empty
                ' Serializes the on-site list into sXMLin. The selected topic ids go to the
                ' service as a separate integer array, not inside the XML.
                translator.WriteXMLResponse(onsiteListItems, sXMLin, retMsg, ErrNumber)
                str = ServiceInstance.ParticipantServices.CreditGroupClass(sXMLin, selectedTopics)

                ' The same retMsg and ErrNumber variables are reused as outputs when reading the
                ' reply into log.
                translator.ReadXMLResponse(str, log, retMsg, ErrNumber)
                translator = Nothing

            Else
                participantSearch = New ParticipantManager
                ' The on-site items and topic ids go straight to ParticipantManager, which returns
                ' the Log.
                log = participantSearch.CreditGroupClass(onsiteListItems, selectedTopics)
                participantSearch = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return log
    End Function

    '******************************************************************************
    'Clear the onsite list of the received agency and clinic.
    '******************************************************************************
    Public Sub ClearOnSiteList(ByVal agencyId As String, ByVal clinicId As String)
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        If IsOnLine Then
            ' The online reply string is assigned but not inspected, so only an exception from the
            ' call signals failure.
            Dim str As String = ServiceInstance.ParticipantServices.ClearOnSiteList(agencyId, clinicId)
        Else
            ' The offline clear is handled by ParticipantSearch, the same class that builds the
            ' on-site list.
            Dim participantSearch As New WIC.Participant.ParticipantSearch
            participantSearch.ClearOnSiteList(agencyId, clinicId)
        End If
        Return
    End Sub
    '******************************************************************************
    'Change the agency to which a participant is assigned.
    '*****************************************************************************
    Public Sub XferParticipant(ByVal stateWicId As String, ByVal toAgencyId As String, ByVal toClinicId As String)
        ' No error handling here; exceptions from the service or the manager reach the caller
        ' directly.
        If IsOnLine Then
            ' Online, the transfer is a single service call with no translation of the result.
            ServiceInstance.ParticipantServices.XferParticipant(stateWicId, toAgencyId, toClinicId)
        Else
            Dim participantManager As New ParticipantManager
            participantManager.XferParticipant(stateWicId, toAgencyId, toClinicId)
            participantManager = Nothing
        End If
    End Sub

    '******************************************************************************
    ' Save staff electronic signature
    '******************************************************************************
    Public Sub SaveStaffESignature(ByVal StaffESignature As StaffESignature)
        ' Receives the Boolean outcome from either path. The Sub returns nothing, so callers learn
        ' of failure only through exceptions.
        Dim result As Boolean

        Try
            If IsOnLine Then
                Dim sXMLIn As String = String.Empty
                Dim translator As New Translator
                translator.toXML(StaffESignature, sXMLIn)
                ' sXMLIn is reused to hold the service reply, which is then translated into
                ' result.
                sXMLIn = ServiceInstance.ParticipantServices().SaveStaffESignature(sXMLIn)
                translator.fromXML(sXMLIn, result)
                translator = Nothing
            Else
                Dim participantManager As New ParticipantManager
                result = participantManager.SaveStaffESignature(StaffESignature)
                participantManager = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '******************************************************************************
    ' Gets RiskFactors for this certificationId
    '******************************************************************************
    Public Function GetCertificationRiskFactors(ByVal certificationId As Integer) As RiskFactors
        ' Created empty so ReadXMLResponse has an instance to populate; the offline path replaces
        ' it with the manager's result.
        Dim rfs As New RiskFactors()
        Try
            If IsOnLine Then
                Dim sXMLOut As String
                Dim translator As Translator
                Dim ErrNumber As String = String.Empty
                Dim RetMsg As String = String.Empty
                translator = New Translator
                sXMLOut = ServiceInstance.ParticipantServices.GetCertificationRiskFactors(certificationId)
                ' Reads the reply into rfs; RetMsg and ErrNumber are filled but not examined.
                translator.ReadXMLResponse(sXMLOut, rfs, RetMsg, ErrNumber)
                translator = Nothing
            Else
                Dim participantManager As New ParticipantManager
                rfs = participantManager.GetCertificationRiskFactors(certificationId)
                participantManager = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return rfs
    End Function

    '******************************************************************************
    ' Gets Certification for this certificationId
    '******************************************************************************
    Public Function GetCertification(ByVal certificationId As Integer) As Certification
        Dim certification As New Certification()
        Try
            ' A zero id is rejected before any call is made. The exception is thrown inside the
            ' Try and passes through the Catch rethrow.
            If (certificationId = 0) Then
                Throw New Exception("CertificationId is required. Operation cancelled.")
            ElseIf IsOnLine Then
                Dim ErrNumber As String = String.Empty
                Dim RetMsg As String = String.Empty
                Dim sXMLOut As String
                Dim translator As Translator

                sXMLOut = ServiceInstance.ParticipantServices.GetCertification(certificationId)
                ' If the reply is empty, parsing is skipped and the caller gets the blank
                ' Certification created above, not an exception.
                If sXMLOut.Length > 0 Then
                    translator = New Translator
                    translator.ReadXMLResponse(sXMLOut, certification, RetMsg, ErrNumber)
                    translator = Nothing
                End If
            Else
                Dim participantManager As New ParticipantManager
                ' Offline, the manager's object is returned as is, with no empty-result
                ' substitute.
                certification = participantManager.GetCertification(certificationId)
                participantManager = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return certification
    End Function
    '******************************************************************************
    ' Gets minimum FDTU date of enrolled members for a CertificationId
    '******************************************************************************
    Public Function GetCertificationMinFDTU(ByVal certificationId As Integer) As Date
        ' Holds the minimum first-day-to-use date across the certification's enrolled members.
        Dim minfdtu As Date

        Try
            ' A zero id is rejected here, as in GetCertification.
            If (certificationId = 0) Then
                Throw New Exception("CertificationId is required. Operation cancelled.")
            ElseIf IsOnLine Then
                ' The service returns a Date directly, so no XML translation is needed on the
                ' online path.
                minfdtu = ServiceInstance.ParticipantServices.GetCertificationMinFDTU(certificationId)
            Else
                Dim participantManager As New ParticipantManager
                minfdtu = participantManager.GetCertificationMinFDTU(certificationId)
                participantManager = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return minfdtu
    End Function

    '******************************************************************************
    ' Gets Certification EffectiveDate for this particular StateWicid
    '******************************************************************************
    Public Function GetCertEffectiveDateForPsuedoCert(ByVal statewicid As String, ByVal certStartDate As Date) As Date
        Dim certEffdate As Date
        Try
            ' In VB, comparing a string with = treats Nothing as equal to String.Empty, so both
            ' Nothing and "" are rejected. A string of spaces passes.
            If (statewicid = String.Empty) Then
                Throw New Exception("Statewicid is required. Operation cancelled.")
            ElseIf IsOnLine Then
                ' The service returns the effective date as a Date, with no XML step.
                certEffdate = ServiceInstance.ParticipantServices.GetCertEffectiveDateForPsuedoCert(statewicid, certStartDate)
            Else
                Dim participantManager As New ParticipantManager
                certEffdate = participantManager.GetCertEffectiveDateForPsuedoCert(statewicid, certStartDate)
                participantManager = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return certEffdate
    End Function
    '******************************************************************************
    ' Gets Certification matching StateWicId and StartDate
    '******************************************************************************
    Public Function GetCertificationByStartDate(ByVal StateWICId As String, ByVal StartDate As Date) As Certification
        Dim certification As New Certification()
        Try
            ' Checks Length without Trim: "" is rejected, "  " passes, and Nothing raises a
            ' NullReferenceException that the Catch rethrows.
            If (StateWICId.Length = 0) Then
                Throw New Exception("StateWICId is required. Operation cancelled.")
            ElseIf IsOnLine Then
                Dim ErrNumber As String = String.Empty
                Dim RetMsg As String = String.Empty
                Dim sXMLOut As String

                sXMLOut = ServiceInstance.ParticipantServices.GetCertificationByStartDate(StateWICId, StartDate)
                ' An empty reply leaves the blank Certification in place instead of raising an
                ' error.
                If sXMLOut.Length > 0 Then
                    Dim translator As New Translator
                    translator.ReadXMLResponse(sXMLOut, certification, RetMsg, ErrNumber)
                    translator = Nothing
                End If
            Else
                Dim participantManager As New ParticipantManager
                ' Offline lookup by both StateWICId and StartDate is handed to ParticipantManager.
                certification = participantManager.GetCertificationByStartDate(StateWICId, StartDate)
                participantManager = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return certification
    End Function

    '******************************************************************************
    ' Gets Member matching received stateWicId
    '******************************************************************************
    Public Function GetMember(ByVal stateWicId As String) As Member
        Dim member As New Member()
        Try
            ' Trims before checking, so unlike GetCertificationByStartDate a whitespace-only id
            ' such as "   " is rejected here too.
            If (stateWicId.Trim().Length = 0) Then
                Throw New Exception("StateWicId is required. Operation cancelled.")
            ElseIf IsOnLine Then
                Dim ErrNumber As String = String.Empty
                Dim RetMsg As String = String.Empty
                Dim sXMLOut As String

                sXMLOut = ServiceInstance.ParticipantServices.GetMember(stateWicId)
                ' An empty reply returns the blank Member created at the top.
                If sXMLOut.Length > 0 Then
                    Dim translator As New Translator
                    translator.ReadXMLResponse(sXMLOut, member, RetMsg, ErrNumber)
                    translator = Nothing
                End If
            Else
                Dim participantManager As New ParticipantManager
                member = participantManager.GetMember(stateWicId)
                participantManager = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return member
    End Function

    '******************************************************************************
    ' Gets RiskFactorReferences
    '******************************************************************************
    Public Function GetRiskFactorReferences(ByVal wicStatusCode As String, ByVal riskFactorId As String, _
     ByVal partialDescription As String, ByVal DateOfBirth As Date) As RiskFactorReferences

        ' Filled from the reply when online, or replaced by the manager's collection when offline.
        Dim riskFactorReferences As New RiskFactorReferences
        If IsOnLine Then
            Dim translator As New Translator
            Dim retMsg As String = String.Empty
            Dim errNumber As String = String.Empty

            Try
                ' All four filters are passed through unchanged; how they narrow the results is
                ' decided by the service.
                Dim xml As String = ServiceInstance.ParticipantServices.GetRiskFactorReferences(wicStatusCode, riskFactorId, partialDescription, DateOfBirth)
                translator.ReadXMLResponse(xml, riskFactorReferences, retMsg, errNumber)
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim oLocalCall As New ParticipantManager
                ' The same four filters go to ParticipantManager when offline.
                riskFactorReferences = oLocalCall.GetRiskFactorReferences(wicStatusCode, riskFactorId, partialDescription, DateOfBirth)
                oLocalCall = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return riskFactorReferences

    End Function

    '******************************************************************************
    ' Gets RiskFactorReferences
    '****************************************************************************
    Public Function GetAllRiskFactorReferences() As RiskFactorReferences
        ' Takes no filters and returns the full reference set. The Catch uses a bare Throw, which
        ' rethrows the original exception.
        Try
            If IsOnLine Then
                Dim riskFactorReferences As New RiskFactorReferences
                Dim translator As New Translator
                Dim retMsg As String = String.Empty
                Dim errNumber As String = String.Empty
                Dim xml As String = ServiceInstance.ParticipantServices.GetAllRiskFactorReferences()
                translator.ReadXMLResponse(xml, riskFactorReferences, retMsg, errNumber)
                translator = Nothing
                ' Returns from inside the Try, so the value is built and returned within the same
                ' branch.
                Return riskFactorReferences
            Else
                Dim participantManager As New ParticipantManager
                ' The manager's collection is returned directly, without a local copy.
                Return participantManager.GetAllRiskFactorReferences()

            End If
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Same shape as GetAllRiskFactorReferences but calls the Active variants of the service and
    ''' manager operations, so the result set is defined by those operations.
    ''' </summary>
    Public Function GetAllRiskFactorReferencesActive() As RiskFactorReferences
        Try
            If IsOnLine Then
                Dim riskFactorReferences As New RiskFactorReferences
                Dim translator As New Translator
                Dim retMsg As String = String.Empty
                Dim errNumber As String = String.Empty
                ' Calls the Active variant of the service operation.
                Dim xml As String = ServiceInstance.ParticipantServices.GetAllRiskFactorReferencesActive()
                translator.ReadXMLResponse(xml, riskFactorReferences, retMsg, errNumber)
                translator = Nothing
                Return riskFactorReferences
            Else
                Dim participantManager As New ParticipantManager
                Return participantManager.GetAllRiskFactorReferencesActive()
            End If
        Catch ex As Exception
            ' The bare Throw keeps the original exception's stack trace.
            Throw
        End Try
    End Function

    '******************************************************************************
    ' Get the alerts for this member
    '******************************************************************************
    Public Function GetMemberAlerts(ByVal stateWicId As String, ByVal householdId As String) As AlertListItems

        ' Filled from the reply when online, or replaced by the manager's collection when offline.
        Dim alertListItems As New AlertListItems
        If IsOnLine Then
            Try
                Dim translator As New Translator
                Dim sXMLOut As String = String.Empty
                Dim errNumber As String = String.Empty
                ' Alerts are requested by both the member id and the household id.
                Dim str As String = ServiceInstance.ParticipantServices.GetMemberAlerts(stateWicId, householdId)
                ' sXMLOut here serves only as a message out-parameter of ReadXMLResponse, not as
                ' the reply text.
                translator.ReadXMLResponse(str, alertListItems, errNumber, sXMLOut)
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New ParticipantManager
                alertListItems = participantManager.GetMemberAlerts(stateWicId, householdId)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return alertListItems
    End Function

    '******************************************************************************
    ' Recertify a participant.
    '******************************************************************************
    Public Sub CertifyFromVoc(ByVal stateWicId As String, ByVal wicStatusCode As String, ByVal certificationEndDate As Date, ByVal bfAmount As String, _
     ByVal newPregnancy As Boolean, ByVal expectedDeliveryDate As Date, ByVal lmpStartDate As Date, ByVal actualDeliveryDate As Date, ByVal priority As Integer, ByVal OnWICPregnancy As Boolean)
        ' This check runs before the Try, so its exception goes to the caller without passing
        ' through the Catch. Nothing for stateWicId would raise a NullReferenceException at Trim.
        If (stateWicId.Trim.Length = 0) Then
            Throw New Exception("StateWicId is required. Operation cancelled.")
        End If

        Dim errNumber As String = String.Empty
        Dim retMsg As String = String.Empty
        Try
            If IsOnLine Then
                ' Target for the translated reply; it is created as Nothing and is not passed back
                ' to the caller.
                Dim certification As Object = Nothing
                Dim sXMLOut As String
                ' All certification inputs, including the pregnancy and delivery dates and
                ' priority, go to the service as separate parameters, not as serialized XML.
                sXMLOut = ServiceInstance.ParticipantServices.CertifyFromVoc(stateWicId, wicStatusCode, certificationEndDate, bfAmount, newPregnancy, expectedDeliveryDate, lmpStartDate, actualDeliveryDate, priority, OnWICPregnancy)
                ' The reply is translated only when it is non-empty.
                If sXMLOut.Length > 0 Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(sXMLOut, certification, retMsg, errNumber)
                    translator = Nothing
                End If
            Else
                Dim participantManager As New ParticipantManager
                ' The same ten arguments go to the local manager, which returns no value.
                participantManager.CertifyFromVoc(stateWicId, wicStatusCode, certificationEndDate, bfAmount, newPregnancy, expectedDeliveryDate, lmpStartDate, actualDeliveryDate, priority, OnWICPregnancy)
                participantManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '******************************************************************************
    ' Get the health notes for a stateWicId.
    '******************************************************************************
    Public Function GetHealthNotes(ByVal stateWicId As String, ByVal noteTypes As String) As HealthNotes

        ' Filled from the reply when online, or replaced by the manager's collection when offline.
        Dim healthNotes As New HealthNotes
        If IsOnLine Then
            Try
                Dim translator As New Translator
                ' Declares all three String variables on one line; the two message outputs are
                ' then set to empty strings before use.
                Dim sXMLOut, errNumber, RetMsg As String
                errNumber = String.Empty
                RetMsg = String.Empty
                ' noteTypes is passed through as a single string; how it filters the notes is
                ' decided by the service or the manager.
                sXMLOut = ServiceInstance.ParticipantServices.GetHealthNotes(stateWicId, noteTypes)
                translator.ReadXMLResponse(sXMLOut, healthNotes, RetMsg, errNumber)
                translator = Nothing

            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim oLocalCall As New ParticipantManager
                healthNotes = oLocalCall.GetHealthNotes(stateWicId, noteTypes)
                oLocalCall = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return healthNotes

    End Function


    '******************************************************************************
    ' Function to SaveHealthNote and returns created health note for each note saved
    '******************************************************************************
    Public Function SaveHealthNote(ByVal healthNote As HealthNote) As HealthNote

        ' xmlIn carries the serialized note to the service. xmlOut and errNumber act as message
        ' and error outputs of the translator calls, and returnMessage holds the reply XML.
        Dim xmlIn, xmlOut, errNumber, returnMessage As String
        xmlIn = String.Empty
        xmlOut = String.Empty
        errNumber = String.Empty
        returnMessage = String.Empty
        ' Despite the plural name, this holds the single saved note that comes back, which is what
        ' the method returns instead of the note passed in.
        Dim healthNotes As New HealthNote
        If IsOnLine Then
            Try
                Dim translator As New Translator
                ' WriteXMLResponse serializes the note into xmlIn; xmlOut and errNumber receive
                ' its message outputs.
                translator.WriteXMLResponse(healthNote, xmlIn, xmlOut, errNumber)
                returnMessage = ServiceInstance.ParticipantServices.SaveHealthNote(xmlIn)
                ' The reply is read into the new HealthNote, so any values the save assigns come
                ' back to the caller.
                translator.ReadXMLResponse(returnMessage, healthNotes, xmlOut, errNumber)
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New ParticipantManager
                ' Offline, the manager returns the saved note, which replaces the empty one.
                healthNotes = participantManager.SaveHealthNote(healthNote)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return healthNotes

    End Function

    '******************************************************************************
    ' Delete Alert with the received id
    '******************************************************************************
    Public Sub DeleteAlert(ByVal alertId As Integer)

        If IsOnLine Then
            Try
                Dim returnMessage As String
                returnMessage = ServiceInstance.ParticipantServices.DeleteAlert(alertId)
                ' A Nothing or blank reply is the success case. Any other reply is read by the
                ' translator as an XML-serialized Exception.
                If Not (returnMessage Is Nothing) AndAlso (returnMessage.Trim.Length > 0) Then
                    Dim throwException As New Exception
                    Dim myTranslator As New Translator
                    myTranslator.fromXML(returnMessage, throwException)
                    myTranslator = Nothing
                End If
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New ParticipantManager
                ' Offline, the alert is deleted by ParticipantManager; any exception it raises is
                ' rethrown by the Catch.
                participantManager.DeleteAlert(alertId)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub

End Class
