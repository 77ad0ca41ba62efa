''' <summary>
''' Gives the breastfeeding screens one way to load and save peer counselors, contact history,
''' referrals and summary reports, whether or not the client is online. Each method checks the
''' inherited IsOnLine. When online it calls the matching BreastfeedingServices operation and turns
''' the XML reply into the return type with a Translator. When not online it calls a new
''' BreastFeedingManager with the same arguments. The return object is created before the branch, so
''' an online report call that gets back an empty string returns an empty instance rather than
''' Nothing. The agent keeps no state between calls, and every catch block rethrows.
''' </summary>
Public Class BreastfeedingServicesAgent
    Inherits WIC.ServiceAgents.ServiceAgentBase

    Dim mOnline As Boolean

    Friend Sub New()

    End Sub

    ''' <summary>
    ''' Report-style method: the reply is read with ReadXMLResponse, which also receives two local
    ''' strings for field and system error text. Those strings never leave this method, so the
    ''' caller gets only the referrals object.
    ''' </summary>
    Public Function GetPeerCounselorReferralData(ByVal AgencyID As String, _
    ByVal ClinicIDs As String, ByVal FromDate As Date, ByVal ToDate As Date, _
    ByVal ReportBy As Common.StateOfficeReportEnum, ByVal ContactReportType As Breastfeeding.PeerCounselorContactReportTypeEnum) As Breastfeeding.PeerCounselorReferrals

        Dim rFieldsString As String
        Dim rSystemErrorString As String
        Dim returnResponse As New Breastfeeding.PeerCounselorReferrals
        Dim retXmlTranslator As DRALENIA.BPDS.DataAccess.Translator
        Dim bfManager As Breastfeeding.BreastFeedingManager

        Try
            If IsOnLine = True Then

                rSystemErrorString = String.Empty
                rFieldsString = String.Empty

                Dim retXml As String = ServiceInstance.BreastfeedingServices.GetPeerCounselorReferralData(AgencyID, ClinicIDs, FromDate, ToDate, ReportBy, ContactReportType)
                ' An empty reply skips translation and returns the new, unfilled
                ' PeerCounselorReferrals. The reply must not be Nothing, because Length is read
                ' from it directly.
                If retXml.Length > 0 Then
                    retXmlTranslator = New DRALENIA.BPDS.DataAccess.Translator
                    retXmlTranslator.ReadXMLResponse(retXml, returnResponse, rFieldsString, rSystemErrorString)
                    retXmlTranslator = Nothing
                End If


            Else

                bfManager = New WIC.Breastfeeding.BreastFeedingManager
                ' Offline, the preallocated object is replaced by whatever the manager returns,
                ' Nothing included.
                returnResponse = bfManager.GetPeerCounselorReferralData(AgencyID, ClinicIDs, FromDate, ToDate, ReportBy, ContactReportType)
                bfManager = Nothing
            End If
        Catch ex As Exception

            Throw ex
        End Try

        Return returnResponse

    End Function

    ''' <summary>
    ''' Unlike the report methods, there is no empty-reply check here: fromXML always gets the
    ''' service string as it is.
    ''' </summary>
    Public Function GetBFCounselors() As Breastfeeding.BFCounselors

        Dim returnResponse As New Breastfeeding.BFCounselors
        Dim xmlResponse As String
        Dim retXmlTranslator As DRALENIA.BPDS.DataAccess.Translator
        Dim bfManager As Breastfeeding.BreastFeedingManager

        If (IsOnLine = True) Then
            Try
                retXmlTranslator = New DRALENIA.BPDS.DataAccess.Translator
                xmlResponse = ServiceInstance.BreastfeedingServices().GetBFCounselors()
                retXmlTranslator.fromXML(xmlResponse, returnResponse)
                retXmlTranslator = Nothing

            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                bfManager = New WIC.Breastfeeding.BreastFeedingManager
                returnResponse = bfManager.GetBFCounselors()
                bfManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return returnResponse

    End Function

    ''' <summary>
    ''' On the online path the counselor is serialized, sent, and the service reply is read into a
    ''' fresh BFCounselor. The caller therefore gets back an object built from the reply, not the
    ''' argument it passed in.
    ''' </summary>
    Public Function SaveBFCounselor(ByVal bfcounselor As Breastfeeding.BFCounselor) As Breastfeeding.BFCounselor

        Dim xmlString As String = String.Empty
        Dim returnResponse As New Breastfeeding.BFCounselor
        Dim xmlTranslator As DRALENIA.BPDS.DataAccess.Translator
        Dim xmlResponse As String
        Dim bfManager As Breastfeeding.BreastFeedingManager

        If (IsOnLine = True) Then
            Try
                xmlTranslator = New DRALENIA.BPDS.DataAccess.Translator
                ' toXML fills xmlString, which starts empty and becomes the request body sent on
                ' the next line.
                xmlTranslator.toXML(bfcounselor, xmlString)
                xmlResponse = ServiceInstance.BreastfeedingServices().SaveBFCounselor(xmlString)
                ' If the reply cannot be read, the exception reaches the caller through the
                ' rethrow, and no partly filled counselor is returned.
                xmlTranslator.fromXML(xmlResponse, returnResponse)
                xmlTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                bfManager = New WIC.Breastfeeding.BreastFeedingManager
                returnResponse = bfManager.SaveBFCounselor(bfcounselor)
                bfManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try

        End If
        Return returnResponse

    End Function

    ''' <summary>
    ''' Loads the contact history for one participant, keyed by stateWicId, using the same plain
    ''' fromXML path as GetBFCounselors.
    ''' </summary>
    Public Function GetBFCounselorContactHistory(ByVal stateWicId As String) As Breastfeeding.BFCounselorContactListItems

        Dim returnResponse As New Breastfeeding.BFCounselorContactListItems
        Dim xmlResponse As String
        Dim retXmlTranslator As DRALENIA.BPDS.DataAccess.Translator
        Dim bfManager As Breastfeeding.BreastFeedingManager

        If (IsOnLine = True) Then
            Try
                retXmlTranslator = New DRALENIA.BPDS.DataAccess.Translator
                xmlResponse = ServiceInstance.BreastfeedingServices().GetBFCounselorContactHistory(stateWicId)
                retXmlTranslator.fromXML(xmlResponse, returnResponse)
                retXmlTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                bfManager = New WIC.Breastfeeding.BreastFeedingManager
                returnResponse = bfManager.GetBFCounselorContactHistory(stateWicId)
                bfManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return returnResponse

    End Function

    ''' <summary>
    ''' Same round trip as SaveBFCounselor, but one string variable holds first the request and then
    ''' the reply.
    ''' </summary>
    Public Function SaveBFCounselorContact(ByVal BFCounselorContactListItem As Breastfeeding.BFCounselorContactListItem) As Breastfeeding.BFCounselorContactListItem

        Dim xmlString As String = String.Empty
        Dim returnResponse As New Breastfeeding.BFCounselorContactListItem
        Dim xmlTranslator As DRALENIA.BPDS.DataAccess.Translator
        Dim bfManager As Breastfeeding.BreastFeedingManager

        If (IsOnLine = True) Then
            Try
                xmlTranslator = New DRALENIA.BPDS.DataAccess.Translator
                xmlTranslator.toXML(BFCounselorContactListItem, xmlString)
                ' After this assignment xmlString holds the service reply, not the serialized
                ' contact, so the request text can no longer be read.
                xmlString = ServiceInstance.BreastfeedingServices().SaveBFCounselorContact(xmlString)
                xmlTranslator.fromXML(xmlString, returnResponse)
                xmlTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                bfManager = New WIC.Breastfeeding.BreastFeedingManager
                returnResponse = bfManager.SaveBFCounselorContact(BFCounselorContactListItem)
                bfManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return returnResponse

    End Function

    ''' <summary>
    ''' When the caller omits rby, it defaults to the StateOfficeReportEnum member whose value is 2.
    ''' It is passed unchanged to both the service and the manager.
    ''' </summary>
    Public Function GetBFSummaryReportItems(ByVal agencyid As String, ByVal clinicIds As String, _
    ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, _
    Optional ByVal rby As Common.StateOfficeReportEnum = 2) As Breastfeeding.BFSummaryListItems

        Dim rFieldsString As String
        Dim rSystemErrorString As String
        Dim returnResponse As New Breastfeeding.BFSummaryListItems
        Dim retXmlTranslator As DRALENIA.BPDS.DataAccess.Translator
        Dim bfManager As Breastfeeding.BreastFeedingManager

        Try
            If IsOnLine = True Then

                rSystemErrorString = String.Empty
                rFieldsString = String.Empty

                Dim retXml As String = ServiceInstance.BreastfeedingServices.GetBFSummaryReportItems(agencyid, clinicIds, SelectedMonth, SelectedYear, rby)
                ' As in the other report methods, an empty reply leaves the returned
                ' BFSummaryListItems unfilled instead of raising an error.
                If retXml.Length > 0 Then
                    retXmlTranslator = New DRALENIA.BPDS.DataAccess.Translator
                    retXmlTranslator.ReadXMLResponse(retXml, returnResponse, rFieldsString, rSystemErrorString)
                    retXmlTranslator = Nothing
                End If


            Else

                bfManager = New WIC.Breastfeeding.BreastFeedingManager
                returnResponse = bfManager.GetBFSummaryReportItems(agencyid, clinicIds, SelectedMonth, SelectedYear, rby)
                bfManager = Nothing
            End If
        Catch ex As Exception

            Throw ex
        End Try

        Return returnResponse
    End Function

    ''' <summary>
    ''' Returns counselor referrals between fromDate and toDate. Both dates are passed through
    ''' unchanged, with no check that fromDate is not after toDate.
    ''' </summary>
    Public Function GetBFCounselorReferrals(ByVal fromDate As Date, ByVal toDate As Date) As Breastfeeding.BFContactReferralListItems

        Dim rFieldsString As String
        Dim rSystemErrorString As String
        Dim returnResponse As New Breastfeeding.BFContactReferralListItems
        Dim retXmlTranslator As DRALENIA.BPDS.DataAccess.Translator
        Dim bfManager As Breastfeeding.BreastFeedingManager

        Try
            If IsOnLine = True Then

                rSystemErrorString = String.Empty
                rFieldsString = String.Empty

                Dim retXml As String = ServiceInstance.BreastfeedingServices.GetBFCounselorReferrals(fromDate, toDate)
                ' An empty reply returns an empty BFContactReferralListItems.
                If retXml.Length > 0 Then
                    retXmlTranslator = New DRALENIA.BPDS.DataAccess.Translator
                    retXmlTranslator.ReadXMLResponse(retXml, returnResponse, rFieldsString, rSystemErrorString)
                    retXmlTranslator = Nothing
                End If


            Else

                bfManager = New WIC.Breastfeeding.BreastFeedingManager
                ' Offline results come straight from the manager, with no XML step.
                returnResponse = bfManager.GetBFCounselorReferrals(fromDate, toDate)
                bfManager = Nothing
            End If
        Catch ex As Exception

            Throw ex
        End Try

        Return returnResponse

    End Function

End Class
