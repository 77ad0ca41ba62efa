' Publishes vendor, event, follow-up, wholesaler and high-risk investigation data as ASMX web
' methods that each return a String. Nearly every method builds a fresh WicVendor, makes one call
' on it, and hands the returned object to DataSetToXml or DataTableToXML, so nothing is kept on
' the instance between calls. A few answers go through CacheManager.GetFromCache, which is given a
' key from CacheKeyManager and the call to make written out as text. Some methods take the agency
' from SessionManager.AgencyId instead of from an argument, and every web method enables the
' session. Where objVendor is declared As Object, the member it calls is found only at run time.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports Wic.Vendor
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents.Converter
Imports Wic.FoodInstruments
Imports ICSharpCode.SharpZipLib.Zip
Imports Wic.Utilities
Imports WIC.ServiceAgents.Utilities

Namespace VendorServices

    Partial Public Class VendorService

        Inherits WebService2

        ' WicVendor is 059's VendorManager. Where a web method calls it in a form VendorManager does
        ' not have, its objVendor is late bound (As Object): that call fails at run time, naming it.

#Region "High Cost"
        <WebMethod(enableSession:=True)> _
        Public Function GetFAEventActionDatesXML(ByVal phaseEventId As String) As System.String
            ' Serialization is the only step added here: the typed FAEventActionDateListItems from
            ' GetFAEventActionDates goes straight into DataSetToXml.
            Return DataSetToXml(GetFAEventActionDates(phaseEventId))
        End Function

        ''' <summary>
        ''' This method is not a WebMethod, so it is not exposed as a web operation. The XML method
        ''' above wraps it. WicVendor (VendorManager) answers every phase's action dates; phaseEventId
        ''' is not passed.
        ''' </summary>
        Public Function GetFAEventActionDates(ByVal phaseEventId As String) As FAEventActionDateListItems

            Dim objVendor As WicVendor = New WicVendor()
            Dim ds As FAEventActionDateListItems = objVendor.GetFaEventActionDates()
            Return ds

        End Function
        <WebMethod(enableSession:=True)> _
            Public Function GetPeerGroupsXML() As String

            Dim objVendor As WicVendor = New WicVendor()

            ' GetPeerGroups is written without parentheses, which Visual Basic accepts for a call
            ' with no arguments; the value it returns is what DataSetToXml receives.
            Return DataSetToXml(objVendor.GetPeerGroups)


        End Function
        <WebMethod(enableSession:=True)> _
            Public Function GetCorporateParentsXML() As String

            Dim objVendor As WicVendor = New WicVendor()
            ' Calls the parameterless GetCorporateParents, as the DataTable variant below does;
            ' GetCorporateParentsForVendorXML is the only method here that passes an agency to it.
            Return DataSetToXml(objVendor.GetCorporateParents)


        End Function
        ''' <summary>
        ''' The corporate parents as one table (a column per property), serialized with DataTableToXML.
        ''' </summary>
        <WebMethod(enableSession:=True)> _
            Public Function GetCorporateParentsDataTableXML() As String

            Dim objVendor As WicVendor = New WicVendor()
            ' Unlike GetCorporateParentsXML, the collection is first turned into a DataTable and
            ' then serialized with DataTableToXML rather than DataSetToXml, so the two operations
            ' reply in different XML shapes.
            Return DataTableToXML(WIC.Common.ObjectTranslator.toDataTable(objVendor.GetCorporateParents, GetType(CorporateParents), GetType(CorporateParent)))

        End Function
        <WebMethod(enableSession:=True)> _
            Public Function GetCorporateParentsForVendorXML() As String

            Dim objVendor As WicVendor = New WicVendor()
            ' The agency is taken from SessionManager.AgencyId, not from an argument, so the
            ' operation gives its caller no way to ask for another agency.
            Return DataSetToXml(objVendor.GetCorporateParents(SessionManager.AgencyId))

        End Function
        <WebMethod(enableSession:=True)> _
            Public Function GetHighRiskCriteriasXML() As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetHighRiskCriterias)


        End Function
        ''' <summary>
        ''' WicVendor (VendorManager) answers the fiscal years of every agency; agencyId is not passed.
        ''' </summary>
        <WebMethod(enableSession:=True)> _
            Public Function GetHighRiskFiscalYearsXML(ByVal agencyId As Integer) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetHighRiskFiscalYears())


        End Function
        <WebMethod(enableSession:=True)> _
            Public Function GetTipVendorInvestigationXML(ByVal highRiskVendorInvestigationId As String) As String

            Dim objVendor As Object = New WicVendor()
            ' With objVendor As Object, the method lookup and the match of the String argument to
            ' a parameter are both settled at run time, and the result reaches DataSetToXml
            ' through a late-bound conversion as well.
            Return DataSetToXml(objVendor.GetTipVendorInvestigation(highRiskVendorInvestigationId))


        End Function
        <WebMethod(enableSession:=True)> _
            Public Function GetHighRiskFiscalYearCriteriaXML(ByVal highRiskFiscalYearCriteriaId As String) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetHighRiskFiscalYearCriteria(highRiskFiscalYearCriteriaId))

        End Function
        <WebMethod(enableSession:=True)> _
           Public Function GetTipAnalysisCriteriaXML(ByVal highRiskVendorInvestigationId As String) As String

            Dim cacheKey As String = CacheKeyManager.FoodCriteriaCacheKey(highRiskVendorInvestigationId)
            Dim objVendor As WicVendor = New WicVendor()
            ' The second argument is text with the id spliced in unquoted: for the id "42" it
            ' reads DataSetToXml(objVendor.GetTipAnalysisCriteria(42)).
            Return CacheManager.GetFromCache(cacheKey, "DataSetToXml(objVendor.GetTipAnalysisCriteria(" & highRiskVendorInvestigationId & "))")

        End Function
        <WebMethod(enableSession:=True)> _
            Public Function GetSavedHighRiskValuesXML(ByVal highRiskVendorInvestigationId As String) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetSavedHighRiskValues(highRiskVendorInvestigationId))


        End Function
        <WebMethod(enableSession:=True)> _
            Public Function GetHighRiskValuesXML(ByVal highRiskVendorInvestigationId As Integer) As String

            Dim objVendor As Object = New WicVendor()
            ' The web method speaks of high-risk values, but the member called is
            ' GetHighRiskPopulationValues; because the call is late bound, a missing member shows
            ' only when this line runs.
            Return DataSetToXml(objVendor.GetHighRiskPopulationValues(highRiskVendorInvestigationId))


        End Function
        <WebMethod(enableSession:=True)> _
            Public Function GetHighRiskCriteriaVendorManualSetsXML(ByVal highRiskVendorInvestigationId As Integer) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetHighRiskCriteriaVendorManualSets(highRiskVendorInvestigationId))


        End Function
#End Region

#Region "Education Buy"
        <WebMethod(enableSession:=True)> _
            Public Function GetEducationalBuyXML(ByVal eventId As String) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetEducationalBuy(eventId))


        End Function
        <WebMethod(enableSession:=True)> _
         Public Function SaveEducationalBuyFollowupXML(ByVal followupId As Integer, ByVal vendorEventId As Integer, _
                       ByVal buyDate As Date, ByVal productType As String, ByVal buyUnit As String, ByVal buyStore As String, _
                       ByVal typeOfBuy As String, ByVal figuredByVendorInd As Boolean) As String

            Dim objVendor As Object = New WicVendor()
            Dim dt As DataTable
            ' The late-bound result is assigned to a DataTable at run time, so anything other than
            ' a DataTable or Nothing raises InvalidCastException before DataTableToXML runs.
            dt = objVendor.SaveEducationalBuyFollowup(followupId, vendorEventId, buyDate, productType, buyUnit, buyStore, _
                                                       typeOfBuy, figuredByVendorInd)
            Return DataTableToXML(dt)

        End Function
        <WebMethod(enableSession:=True)> _
        Public Function SaveEducationalBuyEventXML(ByVal eventId As Integer) As String

            Dim objVendor As Object = New WicVendor()
            ' Returned without DataSetToXml: whatever SaveEducationalBuyEvent gives back is
            ' converted to String at run time and sent as it is.
            Return objVendor.SaveEducationalBuyEvent(eventId)


        End Function
#End Region

#Region "New for Peer Grouping"
        <WebMethod(enableSession:=True)> _
            Public Function GetMonitorResourcesByFeatureXML(ByVal agencyId As Integer, ByVal eventTypeId As Integer, _
                                                             ByVal benefitDistributionCode As String) As String

            Dim objVendor As Object = New WicVendor()
            Return DataSetToXml(objVendor.GetMonitorResourcesByFeature(agencyId, eventTypeId, benefitDistributionCode))


        End Function
        <WebMethod(enableSession:=True)> _
            Public Function GetClosingFollowupActivityXML(ByVal eventId As Integer, ByVal eventText As String) As String

            Dim objVendor As WicVendor = New WicVendor()
            ' Neither eventId nor eventText reaches WicVendor, so the reply is the same for any
            ' values passed in.
            Return DataSetToXml(objVendor.GetClosingFollowupActivity())


        End Function
#End Region

#Region "Product Events"
        <WebMethod(enableSession:=True)> _
            Public Function GetRedeemedFoodInstrumentsByVendorXML(ByVal vendorFollowupId As Integer) As String

            Dim objVendor As Object = New WicVendor()
            Return DataSetToXml(objVendor.GetRedeemedFoodInstrumentsByVendor(vendorFollowupId))

        End Function

        <WebMethod(enableSession:=True)> _
         Public Function GetVendorEventsXML(ByVal fiDistributionId As Integer) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetVendorEvents(fiDistributionId))

        End Function

#End Region

#Region "Events"

        <WebMethod(enableSession:=True)> _
            Public Function GetVendorsXML() As String

            Dim objVendor As Object = New WicVendor()
            ' As in GetCorporateParentsForVendorXML, the agency is read from SessionManager rather
            ' than supplied by the caller.
            Return DataSetToXml(objVendor.GetVendors(SessionManager.AgencyId))

        End Function
        <WebMethod(enableSession:=True)> _
          Public Function GetVendorsForComboBoxXML() As String
            Dim objVendor As WicVendor = New WicVendor()
            ' ActiveVendorsCacheKey takes no argument. WicVendor (VendorManager) answers the active
            ' vendors without an agency.
            Return CacheManager.GetFromCache(Utilities.CacheKeyManager.ActiveVendorsCacheKey(), _
                                            "DataSetToXML(objVendor.GetVendorsForComboBox())")
        End Function
        <WebMethod(enableSession:=True)> _
            Public Function GetVendorsForComboBoxEnrolledAndTerminatedXML() As String

            Dim objVendor As WicVendor = New WicVendor()
            ' No cache key, always get from database. WicVendor (VendorManager) takes no agency.
            Return DataSetToXml(objVendor.GetVendorsForComboBoxEnrolledAndTerminated())
        End Function
        <WebMethod(enableSession:=True)> _
           Public Function GetFollowupActivityXML(ByVal eventId As Integer) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetFollowupActivity(eventId))

        End Function

        <WebMethod(enableSession:=True)> _
          Public Function DeleteEventFollowupXML(ByVal eventid As Integer, ByVal userId As String) As String
            Dim objVendor As Object = New WicVendor()
            ' The caller's userId is forwarded unchanged along with the event id, and whatever
            ' DeleteEventFollowup returns is serialized just like a query result.
            Return DataSetToXml(objVendor.DeleteEventFollowup(eventid, userId))

        End Function

        <WebMethod(enableSession:=True)> _
            Public Function GetEventXML(ByVal vendorEventId As Integer) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetEvent(vendorEventId))

        End Function

        <WebMethod(enableSession:=True)> _
        Public Function GetVendorStampXML(ByVal vendorId As Integer) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetVendorStamp(vendorId))

        End Function
#End Region


#Region "Retail Food"

        <WebMethod(enableSession:=True)> _
            Public Function GetAvailableWicProgramsXML(ByVal vendorId As Integer) As String

            Dim objVendor As WicVendor = New WicVendor()
            ' vendorId does not reach WicVendor; the list comes from GetVendorsForComboBox for the
            ' session's agency.
            Return DataSetToXml(objVendor.GetVendorsForComboBox(SessionManager.AgencyId))

        End Function
#End Region

#Region "Wholesaler"

        <WebMethod(enableSession:=True)> _
         Public Function GetWholesalersXML() As String

            Dim objVendor As Object = New WicVendor()
            ' Late bound and written without parentheses, so GetWholesalers is looked up by name
            ' at run time and called with no arguments.
            Return DataSetToXml(objVendor.GetWholesalers)

        End Function

        <WebMethod(enableSession:=True)> _
            Public Function GetWholesalerTypesForWholesalerXML(ByVal vendorId As Integer) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetWholesalerTypesForWholesaler(vendorId))


        End Function
        <WebMethod(enableSession:=True)> _
            Public Function GetWholesalerTypesXML() As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetWholesalerTypes)


        End Function
        <WebMethod(enableSession:=True)> _
            Public Function GetVendorsForWholesalerByTypeXML(ByVal wholesalerId As Integer, ByVal wholesalerTypeId As Integer) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetVendorsForWholesalerByType(wholesalerId, wholesalerTypeId))


        End Function
#End Region

#Region "Vendor info"

        <WebMethod(enableSession:=True)> _
         Public Function GetVendorInfoXML(ByVal vendorid As Integer) As String

            ' No WicVendor is created here: the key comes from SelectedVendorCacheKey(vendorid),
            ' and the call text is built from the id, so vendorid 7 gives the text
            ' GetVendorInfo(7).
            Return CacheManager.GetFromCache(CacheKeyManager.SelectedVendorCacheKey(vendorid), _
                        "GetVendorInfo(" & vendorid & ")")
        End Function

        <WebMethod(enableSession:=True)> _
         Public Function GetAppWizardVendorInfoXML(ByVal vendorId As Integer) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetAppWizardVendorInfo(vendorId))

        End Function
        <WebMethod(enableSession:=True)> _
       Public Function GetVendorFiscalYearsXML(ByVal vendorId As Integer) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetVendorFiscalYears(vendorId))

        End Function
        <WebMethod(enableSession:=True)> _
          Public Function GetRedemptionHistory1XML(ByVal vendorId As Integer) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetRedemptionHistory(vendorId))


        End Function
        ''' <summary>
        ''' saving vendor information
        ''' </summary>
        ''' <param name="IsPeerGroup">
        ''' Passing dummy value 
        ''' </param>
        ''' <param name="CorporateParent">
        ''' Passing dummy value 
        ''' </param>
        <WebMethod(enableSession:=True)> _
        Public Function SaveVendorInfoXML(ByVal vendorInfo As Wic.Vendor.VendorInfo, ByVal IsPeerGroup As Boolean, ByVal CorporateParent As Boolean) As System.String
            ' IsPeerGroup and CorporateParent from the caller are not forwarded; the three flags
            ' are fixed at True, and SaveVendorInfo does not pass them on either.
            Return SaveVendorInfo(vendorInfo, True, True, True)
        End Function

        ''' <summary>
        ''' WicVendor.SaveVendorInfo receives vendorInfo alone. The vendor it returns is serialized
        ''' as the reply.
        ''' </summary>
        Private Function SaveVendorInfo(ByVal vendorInfo As Wic.Vendor.VendorInfo, ByVal issPeerGroup As Boolean, ByVal isCorporateparent As Boolean, ByVal IsRedeem As Boolean) As System.String
            Dim objVendorInfo As WicVendor = New WicVendor()
            Dim dataSetDummy As Wic.Vendor.VendorInfo
            dataSetDummy = objVendorInfo.SaveVendorInfo(vendorInfo)
            Return DataSetToXml(dataSetDummy)
        End Function

        <WebMethod(enableSession:=True)> _
        Public Function GetOtherWicProgramsServedXML(ByVal vendorId As Integer) As String

            Dim objVendor As WicVendor = New WicVendor()
            Return DataSetToXml(objVendor.GetOtherWicProgramsServed(vendorId))


        End Function

#End Region

        <WebMethod(enableSession:=True)> _
            Public Function SaveEventXML(ByVal vendorEvent As Wic.Vendor.VendorEvent) As System.String

            Dim objVendorEvent As WicVendor = New WicVendor()
            Dim objDataSet As Wic.Vendor.VendorEvent
            ' As with SaveVendorInfo, the VendorEvent returned by SaveEvent is what gets
            ' serialized, not the one the caller sent.
            objDataSet = objVendorEvent.SaveEvent(vendorEvent)

            Return DataSetToXml(objDataSet)
        End Function

        <WebMethod(enableSession:=True)> _
          Public Function SaveFollowupActivityXML(ByVal vendorFollowup As Wic.Vendor.FollowupActivity, ByVal secondVendorFollowup As Wic.Vendor.FollowupActivity) As System.String
            Dim objVendorFollowup As Object = New WicVendor()
            Dim objDataSet As DataSet
            ' Both follow-ups go to a single late-bound call; its result is assigned to a DataSet
            ' at run time and throws InvalidCastException if it is of any other type.
            objDataSet = objVendorFollowup.SaveFollowupActivity(vendorFollowup, secondVendorFollowup)
            Return DataSetToXml(objDataSet)

        End Function

    End Class
End Namespace
