' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Answers: the XML text an operation that answers a String gives back, in the form its callers read it.

Imports System.Xml.Serialization

Namespace Global.WicServicesStandIn

    Public Module Answers

        ''' <summary>
        ''' The operations whose callers read the text with XmlSerializer (WIC.Common.Utilities.FromXMLToObject) and
        ''' send objects as its text (FromObjectToXML). Every other text answer is written as the callers read it with
        ''' Translator (ReadXMLResponse / fromXML), a DataSet's as DataSet.ReadXml reads it.
        ''' </summary>
        Public ReadOnly XmlSerialized As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "VendorServices.GetCorporateParent", "VendorServices.GetCorporateParents",
            "VendorServices.GetCorporateParentsByHeadquartersID", "VendorServices.GetCorporateVendors",
            "VendorServices.GetOwner", "VendorServices.GetOwners", "VendorServices.GetVendor",
            "VendorServices.GetVendorInfo", "VendorServices.SaveVendorInfo", "VendorServices.SaveCorporateParent",
            "VendorServices.SaveOwner", "VendorServices.SaveOwners", "VendorServices.ReassessPeerGroups",
            "VendorServices.GetAllVendors_Report",
            "VendorServices.ViolationIsAssigned",
            "SystemService.GetAddressesAndContactsDataSet", "SystemService.GetAddressesAndContactsDataSetByContactType",
            "SystemService.SaveAddressesAndContacts", "SystemService.LookupAddress", "SystemService.LookupContacts",
            "SystemService.GetVendorContactDataByCrossRefID", "SystemService.IsClinicOnline",
            "SystemService.SaveCommunicationData",
            "ParticipantServices.LoadUnduplicatedReportedParticipantData",
            "DataSyncServicesMIMETO.CheckoutGetLastByMACAddress", "DataSyncServicesMIMETO.CheckoutGetLastByMachineName",
            "DataSyncServicesMIMETO.GetDBInfo", "DataSyncServicesMIMETO.GetOverallMetrics",
            "DataSyncServicesMIMETO.MIMETO_ClinicsGetAll", "DataSyncServicesMIMETO.MIMETO_ClinicsGetAllByAgencyIDServiceSiteID",
            "DataSyncServicesMIMETO.MIMETO_ClinicsLoadByID", "DataSyncServicesMIMETO.MIMETO_DownloadSettingsGetAll",
            "DataSyncServicesMIMETO.MIMETO_DownloadSettingsLoadByID", "DataSyncServicesMIMETO.MIMETO_MachineRegistrationGet",
            "DataSyncServicesMIMETO.MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicID"
        }

        ''' <summary>The operations whose callers use the text as it is (the URL of an online page the vendor windows open, the
        ''' next number of an EBT batch file that the EBT management window shows, the next id of a nutrition-assessment
        ''' question, answer, name or text that the interview package reads as a number, whether such a question is in use,
        ''' which the agent reads as a Boolean, the id of a new online applicant
        ''' that Manage Web Access puts in its profile, the largest request the image and document windows size their files by,
        ''' the id of a logo saved that the images and logos window keeps, a compliance buy benefit's id and educational buy
        ''' flag that the returned benefit page splits at its comma, the highest priority of a WIC status that the prescreening
        ''' shows and puts on the waiting list, the signature kept for an EBT card that the card history draws, the
        ''' nutrition-assessment contact flags the agent reads as a Boolean, the outcome of resolving a household's pending EBT
        ''' issuances, an EBTIssuanceReturnCode the agent reads as a number, the name of a work table that the rebate projection
        ''' writes into its SQL, the sanction-point total the monitoring warning letter reads as a number, whether a survey
        ''' question is in use, which the agent reads as a Boolean, whether the e-mail server answers, which the vendor agent
        ''' reads with CBool).</summary>
        Public ReadOnly PlainText As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"VendorServices.GetCommRequestURL", "BatchProcessService.GetNxtSeqNum", "ParticipantServices.GetNextInterviewAgencyValue", "ParticipantServices.CheckInterviewAgencyRecordInUse", "VendorServices.GetNextPVendorID", "SystemService.GetMaxRequestLength", "VendorServices.SaveLogo", "VendorServices.GetComplainceBuyFI", "ParticipantServices.GetMaximumPriorityCode", "ParticipantServices.GetEBTCardSignature", "ParticipantServices.CheckForDuplicateNutritionAssessmentContact", "ParticipantServices.GetNutritionAssessmentExists", "ParticipantServices.GetNutritionAssessmentHasRiskFactors", "ParticipantServices.ResolveEBTPending", "FinancialServices.GetTempTableName", "VendorServices.GetSanctionPointTotal", "ParticipantServices.SurveyItemIsInUse", "VendorServices.IsServerAvailable"}

        ''' <summary>The operations whose callers read the DataSet's text as a DiffGram (the compliance investigation's
        ''' windows, 064 frmHiRisk_InitiateComplianceInvestigation and frmCompleteComplianceBuy).</summary>
        Public ReadOnly DiffGrams As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"VendorServices.GetVendorInvestigation"}

        ''' <summary>The operation the calling thread answers ("Service.Operation").</summary>
        <ThreadStatic> Public Current As String

        ''' <summary>A value as the text the callers of the current operation read.</summary>
        Public Function ToText(ByVal value As Object) As String
            If value Is Nothing OrElse TypeOf value Is String OrElse PlainText.Contains(If(Current, "")) Then Return CStr(value)
            If XmlSerialized.Contains(If(Current, "")) Then Return WIC.Common.Utilities.FromObjectToXML(value)
            Dim xml As String = Nothing
            ' A list of texts goes as the GenericListOfString the agents read it into.
            If TypeOf value Is List(Of String) Then value = New WIC.Common.GenericListOfString(CType(value, List(Of String)))
            If TypeOf value Is DataTable Then
                ' One table as its own XML with its schema, which names it the main table: a DataTable's ReadXml
                ' (Mono's takes no table from a DataSet's XML) and a DataSet's both read it.
                Dim table As DataTable = CType(value, DataTable).Copy()
                If table.TableName = "" Then table.TableName = "Table"
                Using text As New StringWriter()
                    table.WriteXml(text, XmlWriteMode.WriteSchema)
                    Return text.ToString()
                End Using
            End If
            If TypeOf value Is DataSet Then
                Using text As New StringWriter()
                    CType(value, DataSet).WriteXml(text, If(DiffGrams.Contains(If(Current, "")), XmlWriteMode.DiffGram, XmlWriteMode.WriteSchema))
                    xml = text.ToString()
                End Using
            Else
                Try
                    Call New DRALENIA.BPDS.DataAccess.Translator().WriteXMLResponse(value, xml)
                Catch
                    ' An object the Translator cannot write (a VendorInfo holds typed DataSets) as FromObjectToXML
                    ' writes it, which its callers (WIC.Common.Utilities.FromXMLToObject) read.
                    xml = WIC.Common.Utilities.FromObjectToXML(value)
                End Try
            End If
            Return xml
        End Function

        ''' <summary>A value as the Translator's XML, for the callers that read a text answer with Translator.fromXML.</summary>
        Public Function TranslatorXml(ByVal value As Object) As String
            Dim xml As String = Nothing
            Call New DRALENIA.BPDS.DataAccess.Translator().WriteXMLResponse(value, xml)
            Return xml
        End Function

        ''' <summary>
        ''' A value of the type from the text a caller sent: written by Translator (a business object or collection) or
        ''' as a DataSet's or a DataTable's XML (what FromObjectToXML writes the Dispatcher reads with FromXMLToObject).
        ''' </summary>
        Public Function FromText(ByVal text As String, ByVal type As Type) As Object
            ' Where the manager takes an abstract type (059 SaveOccurence, an Occurence), the text is read as the type of
            ' its assembly that its root element names (VendorEvent, FollowupActivity), as Translator writes it.
            If type.IsAbstract AndAlso text <> "" Then type = type.Assembly.GetType(type.Namespace & "." & System.Xml.Linq.XElement.Parse(text).Name.LocalName, True)
            Dim value As Object = Activator.CreateInstance(type)
            If text = "" Then Return value
            If TypeOf value Is DataSet Then
                CType(value, DataSet).ReadXml(New StringReader(text))
            ElseIf TypeOf value Is DataTable Then
                CType(value, DataTable).ReadXml(New StringReader(text))
            ElseIf TypeOf value Is DRALENIA.BPDS.BusinessObjectCollection Then
                Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(text, CType(value, DRALENIA.BPDS.BusinessObjectCollection))
            Else
                Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(text, CType(value, DRALENIA.BPDS.BusinessObject))
            End If
            Return value
        End Function

    End Module

End Namespace
