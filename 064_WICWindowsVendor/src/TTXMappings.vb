' Defines one report mapping type per vendor report, all built the same way. Each subclass of
' TTXTableMapping passes two strings to the base constructor: the first ends in _ttx in all but
' one class, and the second names a list item type. It then builds an array of TTXFieldMapping
' name pairs and stores it in the inherited TTXFieldMappings member. The classes share no state,
' since every constructor builds a fresh array. VB requires MyBase.New to run first, so the base
' constructor always finishes before the pairs are assigned.
Imports Wic.Vendor
Imports Wic.Reporting

''' <summary>
''' Maps the routine monitoring report with nine pairs, each using one name on both sides. It is one
''' of only three mappings here that carry AgencyName, the others being
''' TerminatedVendorsReportMappings and ViolationSummaryReportMappings.
''' </summary>
Public Class RoutineMonitoringReportMapping
    Inherits TTXTableMapping
    Public Sub New()
        ' Both arguments are plain strings, so renaming the RoutineMonitoringReportListItem class
        ' is not caught at compile time; the text must be changed by hand.
        MyBase.New("RoutineMonitoring_ttx", "RoutineMonitoringReportListItem")

        ' Each TTXFieldMapping takes a first and a second name; in this class they always match,
        ' e.g. VendorId with VendorId.
        Dim ttxFieldMappings As TTXFieldMapping() = {  _
            New TTXFieldMapping("VendorId", "VendorId"), _
            New TTXFieldMapping("VendorName", "VendorName"), _
            New TTXFieldMapping("PhysicalAddress1", "PhysicalAddress1"), _
            New TTXFieldMapping("PhysicalAddress2", "PhysicalAddress2"), _
            New TTXFieldMapping("PhysicalCity", "PhysicalCity"), _
            New TTXFieldMapping("PhysicalZipCode", "PhysicalZipCode"), _
            New TTXFieldMapping("Staff", "Staff"), _
            New TTXFieldMapping("IsPrimaryAgency", "IsPrimaryAgency"), _
            New TTXFieldMapping("AgencyName", "AgencyName")}

        ' Stores a newly built array, so no two instances receive the same array from this
        ' constructor.
        Me.TTXFieldMappings = ttxFieldMappings
    End Sub
End Class

''' <summary>
''' Mailing labels mapping, whose item type string is VendorLetterItem.
''' </summary>
Public Class VendorMailingLabelsReportMappings
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VendorMailingLabels_ttx", "VendorLetterItem") 'VendorLetterItem
        ' Four of the ten pairs differ between sides: Address1 goes with AddressLine1, Address2
        ' with AddressLine2, State with ST and Zip with ZipCode. The other six repeat one name.
        Dim ttxFieldMappings As TTXFieldMapping() = { _
              New TTXFieldMapping("Salutation", "Salutation"), _
              New TTXFieldMapping("LastName", "LastName"), _
              New TTXFieldMapping("FirstName", "FirstName"), _
              New TTXFieldMapping("Title", "Title"), _
              New TTXFieldMapping("Address1", "AddressLine1"), _
              New TTXFieldMapping("Address2", "AddressLine2"), _
              New TTXFieldMapping("City", "City"), _
              New TTXFieldMapping("State", "ST"), _
              New TTXFieldMapping("Zip", "ZipCode"), _
              New TTXFieldMapping("Vendor", "Vendor")}
        Me.TTXFieldMappings = ttxFieldMappings
    End Sub
End Class
''' <summary>
''' Billing statement mapping with 19 same-name pairs covering address, voucher batch, amount and
''' rejection fields.
''' </summary>
Public Class VendorBillingStatementMappings
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VendorBillingStatement_ttx", "VendorBillingStmtListItem")


        ' Relies on implicit line continuation after each comma instead of the trailing underscore
        ' used elsewhere; VB accepts both, so the array is unaffected.
        Dim ttxFieldMappings As TTXFieldMapping() = {
         New TTXFieldMapping("VendorId", "VendorId"),
        New TTXFieldMapping("TradeName", "TradeName"),
        New TTXFieldMapping("PhysicalAddress1", "PhysicalAddress1"),
        New TTXFieldMapping("PhysicalAddress2", "PhysicalAddress2"),
        New TTXFieldMapping("PhysicalCity", "PhysicalCity"),
        New TTXFieldMapping("PhysicalStateCd", "PhysicalStateCd"),
        New TTXFieldMapping("PhysicalZipCode", "PhysicalZipCode"),
        New TTXFieldMapping("Telephone", "Telephone"),
        New TTXFieldMapping("SerialNo", "SerialNo"),
        New TTXFieldMapping("VoucherBatchId", "VoucherBatchId"),
        New TTXFieldMapping("NumberVouchers", "NumberVouchers"),
        New TTXFieldMapping("RejectVoucher", "RejectVoucher"),
        New TTXFieldMapping("PresentmentAmt", "PresentmentAmt"),
        New TTXFieldMapping("PaidAmt", "PaidAmt"),
        New TTXFieldMapping("DateOpened", "DateOpened"),
        New TTXFieldMapping("RejectionCode", "RejectionCode"),
        New TTXFieldMapping("TotalPresentmentAmt", "TotalPresentmentAmt"),
        New TTXFieldMapping("TotalPaidAmt", "TotalPaidAmt"),
        New TTXFieldMapping("RejectionReason", "RejectionReason")}

        Me.TTXFieldMappings = ttxFieldMappings

    End Sub
End Class

''' <summary>
''' Complaint report mapping with 15 same-name pairs: vendor identity, contact name parts, staff,
''' complaint type, received and resolved dates, and follow-up fields.
''' </summary>
Public Class VendorComplaintReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VendorComplaint_ttx", "VendorComplaintReportListItem")

        ' The first two elements end with an underscore and the rest rely on implicit
        ' continuation; mixing both forms inside one initializer is valid VB.
        Dim ttxFieldMappings As TTXFieldMapping() = {  _
        New TTXFieldMapping("VendorId", "VendorId"), _
        New TTXFieldMapping("VendorName", "VendorName"), _
         New TTXFieldMapping("WicContactTitle", "WicContactTitle"),
        New TTXFieldMapping("WicContactFirstName", "WicContactFirstName"),
        New TTXFieldMapping("WicContactLastName", "WicContactLastName"),
        New TTXFieldMapping("WicContactSalutation", "WicContactSalutation"),
        New TTXFieldMapping("StaffName", "StaffName"),
        New TTXFieldMapping("ComplaintId", "ComplaintId"),
        New TTXFieldMapping("ComplaintTypeId", "ComplaintTypeId"),
        New TTXFieldMapping("ComplaintTypeDescription", "ComplaintTypeDescription"),
        New TTXFieldMapping("ReceivedDate", "ReceivedDate"),
        New TTXFieldMapping("ResolvedDate", "ResolvedDate"),
        New TTXFieldMapping("ComplaintResolved", "ComplaintResolved"),
        New TTXFieldMapping("FollowupAction", "FollowupAction"),
        New TTXFieldMapping("FollowupDate", "FollowupDate")}

        Me.TTXFieldMappings = ttxFieldMappings

    End Sub
End Class

''' <summary>
''' High-risk report mapping with 19 same-name pairs. HighRiskYearMonth, HighRiskMonth and
''' HighRiskYear are listed as three separate pairs, and nothing here derives one from another.
''' </summary>
Public Class VendorHighRiskReportMappings
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VendorHighRisk_ttx", "HighRiskReportListItem")

        ' The initializer opens on its own line after the equals sign, which implicit continuation
        ' permits.
        Dim ttxFieldMappings As TTXFieldMapping() =
                {
                    New TTXFieldMapping("VendorId", "VendorId"),
                    New TTXFieldMapping("TradeName", "TradeName"),
                    New TTXFieldMapping("PeerGroupCode", "PeerGroupCode"),
                    New TTXFieldMapping("PeerGroup", "PeerGroup"),
                    New TTXFieldMapping("HighRiskYearMonth", "HighRiskYearMonth"),
                    New TTXFieldMapping("HighRiskMonth", "HighRiskMonth"),
                    New TTXFieldMapping("HighRiskYear", "HighRiskYear"),
                    New TTXFieldMapping("LoVar", "LoVar"),
                    New TTXFieldMapping("HighAvg", "HighAvg"),
                    New TTXFieldMapping("HighCost", "HighCost"),
                    New TTXFieldMapping("Over10Percent", "Over10Percent"),
                    New TTXFieldMapping("FiveDollarOfMax", "FiveDollarOfMax"),
                    New TTXFieldMapping("WithIn85Percent", "WithIn85Percent"),
                    New TTXFieldMapping("PercentIncrease", "PercentIncrease"),
                    New TTXFieldMapping("VolScore", "VolScore"),
                    New TTXFieldMapping("RiskScore", "RiskScore"),
                    New TTXFieldMapping("Rank", "Rank"),
                    New TTXFieldMapping("Complaints", "Complaints"),
                    New TTXFieldMapping("OutSideArea", "OutSideArea")
                }

        Me.TTXFieldMappings = ttxFieldMappings

    End Sub
End Class

''' <summary>
''' Monitoring visit mapping. Its first argument, VendorMonitoring_ttx, is shared with
''' VendorWithoutMonitoringReportMapping, so the two differ only in item type and pairs.
''' </summary>
Public Class VendorMonitoringReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VendorMonitoring_ttx", "VendorMonitoringReportListItem")

        ' Nine pairs. VisitDate and StaffName appear here but not in the without-monitoring
        ' mapping, which uses LastVisitDate instead.
        Dim ttxFieldMappings As TTXFieldMapping() = {  _
        New TTXFieldMapping("VendorId", "VendorId"), _
        New TTXFieldMapping("VendorName", "VendorName"), _
        New TTXFieldMapping("VisitType", "VisitType"), _
        New TTXFieldMapping("VisitDate", "VisitDate"), _
        New TTXFieldMapping("VisitReason", "VisitReason"), _
        New TTXFieldMapping("ViolationDescription", "ViolationDescription"), _
        New TTXFieldMapping("SanctionPoints", "SanctionPoints"), _
        New TTXFieldMapping("MonitoringVisitId", "MonitoringVisitId"), _
        New TTXFieldMapping("StaffName", "StaffName")}

        Me.TTXFieldMappings = ttxFieldMappings

    End Sub
End Class

''' <summary>
''' Onsite visit mapping with eleven same-name pairs; its address set includes PhysicalStateCode.
''' </summary>
Public Class VendorOnsiteVisitReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        ' The first argument spells OnSite with a capital S, while the class and item type use
        ' Onsite; nothing at compile time checks these strings, so each spelling must be kept
        ' exactly.
        MyBase.New("VendorOnSiteVisit_ttx", "VendorOnsiteVisitListItem")

        Dim ttxFieldMappings As TTXFieldMapping() = {  _
        New TTXFieldMapping("VendorId", "VendorId"), _
        New TTXFieldMapping("VendorName", "VendorName"), _
        New TTXFieldMapping("DateLastOnsiteVisit", "DateLastOnsiteVisit"), _
        New TTXFieldMapping("DateLastVisit", "DateLastVisit"), _
        New TTXFieldMapping("DateInitContract", "DateInitContract"), _
        New TTXFieldMapping("Reason", "Reason"), _
        New TTXFieldMapping("PhysicalAddress1", "PhysicalAddress1"), _
        New TTXFieldMapping("PhysicalAddress2", "PhysicalAddress2"), _
        New TTXFieldMapping("PhysicalCity", "PhysicalCity"), _
        New TTXFieldMapping("PhysicalZipCode", "PhysicalZipCode"), _
        New TTXFieldMapping("PhysicalStateCode", "PhysicalStateCode")}
        Me.TTXFieldMappings = ttxFieldMappings

    End Sub
End Class


''' <summary>
''' Event follow-up action date mapping. Its first argument is ActionDates_ttx rather than a name
''' echoing the class.
''' </summary>
Public Class EventFALogReportMappings
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("ActionDates_ttx", "FAEventActionDateListItem")

        ' Ten same-name pairs: the vendor id, name and address set, followed by EventFollowup,
        ' Type, ActionDate and State.
        Dim ttxFieldMappings As TTXFieldMapping() = {  _
                New TTXFieldMapping("VendorId", "VendorId"), _
                New TTXFieldMapping("VendorName", "VendorName"), _
                  New TTXFieldMapping("PhysicalAddress1", "PhysicalAddress1"), _
        New TTXFieldMapping("PhysicalAddress2", "PhysicalAddress2"), _
        New TTXFieldMapping("PhysicalCity", "PhysicalCity"), _
        New TTXFieldMapping("PhysicalZipCode", "PhysicalZipCode"), _
        New TTXFieldMapping("EventFollowup", "EventFollowup"), _
        New TTXFieldMapping("Type", "Type"), _
        New TTXFieldMapping("ActionDate", "ActionDate"), _
        New TTXFieldMapping("State", "State")}
        Me.TTXFieldMappings = ttxFieldMappings

    End Sub
End Class
''' <summary>
''' Monthly state registration listing mapping, built on Registration_ttx and
''' StateRegistrationListItem.
''' </summary>
Public Class MonthlyStateRegListingReportMappings
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("Registration_ttx", "StateRegistrationListItem")

        ' Fourteen same-name pairs. The two address lines in the middle use implicit continuation,
        ' and the closing brace sits on its own line after a final underscore.
        Dim ttxFieldMappings As TTXFieldMapping() = { _
                    New TTXFieldMapping("VendorId", "VendorId"), _
                     New TTXFieldMapping("AgencyId", "AgencyId"), _
                     New TTXFieldMapping("IsPrimaryAgency", "IsPrimaryAgency"), _
                    New TTXFieldMapping("VendorName", "VendorName"), _
                     New TTXFieldMapping("PhysicalAddress1", "PhysicalAddress1"),
                     New TTXFieldMapping("PhysicalAddress2", "PhysicalAddress2"),
                    New TTXFieldMapping("PhysicalCity", "PhysicalCity"), _
                    New TTXFieldMapping("PhysicalZipCode", "PhysicalZipCode"), _
                    New TTXFieldMapping("VendorStatus", "VendorStatus"), _
                    New TTXFieldMapping("PeerGroup", "PeerGroup"), _
                    New TTXFieldMapping("EnrollmentDate", "EnrollmentDate"), _
                    New TTXFieldMapping("TerminationDate", "TerminationDate"), _
                    New TTXFieldMapping("TerminationReasonCode", "TerminationReasonCode"), _
                    New TTXFieldMapping("TerminationReasonDesc", "TerminationReasonDesc") _
              }

        Me.TTXFieldMappings = ttxFieldMappings
    End Sub
End Class

''' <summary>
''' Outstanding applications mapping with thirteen same-name pairs.
''' </summary>
Public Class OutstandApplicationsReportMapping
    Inherits TTXTableMapping
    Public Sub New()
        MyBase.New("OutstandingApplication_ttx", "OutstandingApplicationListItem")
        ' Municipality, contact and application dates come first and vendor identity comes near
        ' the end; this class only stores the order and never reads it.
        Dim ttxFieldMappings As TTXFieldMapping() = { _
             New TTXFieldMapping("Municipality", "Municipality"), _
             New TTXFieldMapping("CountCd", "CountCd"), _
             New TTXFieldMapping("Telephone", "Telephone"), _
             New TTXFieldMapping("CurrentStatus", "CurrentStatus"), _
             New TTXFieldMapping("ApplicationSentDate", "ApplicationSentDate"), _
             New TTXFieldMapping("ApplicationReceivedDate", "ApplicationReceivedDate"), _
             New TTXFieldMapping("WicContactFirstName", "WicContactFirstName"), _
             New TTXFieldMapping("WicContactLastName", "WicContactLastName"), _
             New TTXFieldMapping("WicContactSalutation", "WicContactSalutation"), _
              New TTXFieldMapping("WicContactTitle", "WicContactTitle"), _
             New TTXFieldMapping("VendorName", "VendorName"), _
             New TTXFieldMapping("VendorId", "VendorId"), _
             New TTXFieldMapping("Description", "Description")}

        Me.TTXFieldMappings = ttxFieldMappings
    End Sub
End Class

''' <summary>
''' Vendor ranking mapping, where every pair differs: each first name is upper case and each second
''' name is mixed case, e.g. AGENCYID with AgencyId.
''' </summary>
Public Class VendorRankingReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VendorRanking_ttx", "VendorRankingListItem")

        ' Beyond case, several pairs rename outright: AMOUNTOFFIREDEEMED to RedeemedAmount,
        ' NUMFIREDEEMED to RedeemedChecks, MONTHOFREDEMPTION to RedemptionMonth, DESCRIPTION to
        ' PeerGroupDescription, PEERGROUP to PeerGroupId, TRADENAME to VendorName and
        ' PHYSICALSTATECD to PhysicalStateCode.
        Dim ttxFieldMappings As TTXFieldMapping() = {
                New TTXFieldMapping("AGENCYID", "AgencyId"),
                New TTXFieldMapping("AMOUNTOFFIREDEEMED", "RedeemedAmount"),
                New TTXFieldMapping("DESCRIPTION", "PeerGroupDescription"),
                New TTXFieldMapping("MONTHOFREDEMPTION", "RedemptionMonth"),
                New TTXFieldMapping("NUMFIREDEEMED", "RedeemedChecks"),
                New TTXFieldMapping("PEERGROUP", "PeerGroupId"),
                New TTXFieldMapping("PHYSICALADDRESS1", "PhysicalAddress1"),
                New TTXFieldMapping("PHYSICALADDRESS2", "PhysicalAddress2"),
                New TTXFieldMapping("PHYSICALCITY", "PhysicalCity"),
                New TTXFieldMapping("PHYSICALSTATECD", "PhysicalStateCode"),
                New TTXFieldMapping("PHYSICALZIPCODE", "PhysicalZipCode"),
                New TTXFieldMapping("TRADENAME", "VendorName"),
                New TTXFieldMapping("VENDORID", "VendorId")}

        Me.TTXFieldMappings = ttxFieldMappings

    End Sub
End Class


''' <summary>
''' Training history mapping with nine same-name pairs, adding FiscalYear, DateAttended and
''' Description to the vendor address set.
''' </summary>
Public Class TrainingHistoryReportMappings
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("TrainingHistory_ttx", "TrainingHistoryReportListItem")

        Dim ttxFieldMappings As TTXFieldMapping() = {  _
                New TTXFieldMapping("VendorId", "VendorId"), _
                New TTXFieldMapping("VendorName", "VendorName"), _
                  New TTXFieldMapping("PhysicalAddress1", "PhysicalAddress1"), _
        New TTXFieldMapping("PhysicalAddress2", "PhysicalAddress2"), _
        New TTXFieldMapping("PhysicalCity", "PhysicalCity"), _
        New TTXFieldMapping("PhysicalZipCode", "PhysicalZipCode"), _
        New TTXFieldMapping("FiscalYear", "FiscalYear"), _
        New TTXFieldMapping("DateAttended", "DateAttended"), _
        New TTXFieldMapping("Description", "Description")}
        Me.TTXFieldMappings = ttxFieldMappings

    End Sub
End Class



''' <summary>
''' County listing mapping on ByCounty_ttx with thirteen same-name pairs, including municipality,
''' county, peer group and redemption fields.
''' </summary>
Public Class VendorByCountyReportMappings
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("ByCounty_ttx", "VendorByCountyListItem")

        Dim ttxFieldMappings As TTXFieldMapping() = {  _
                New TTXFieldMapping("VendorId", "VendorId"), _
                 New TTXFieldMapping("MunicipalityId", "MunicipalityId"), _
                 New TTXFieldMapping("MunicipalityName", "MunicipalityName"), _
                    New TTXFieldMapping("PeerGroup", "PeerGroup"), _
                New TTXFieldMapping("CountyCd", "CountyCd"), _
                New TTXFieldMapping("CountyName", "CountyName"), _
                New TTXFieldMapping("VendorName", "VendorName"), _
                New TTXFieldMapping("PhysicalAddress1", "PhysicalAddress1"), _
                New TTXFieldMapping("PhysicalAddress2", "PhysicalAddress2"), _
                New TTXFieldMapping("PhysicalCity", "PhysicalCity"), _
                New TTXFieldMapping("PhysicalZipCode", "PhysicalZipCode"), _
                New TTXFieldMapping("AmountOfFIRedeemed", "AmountOfFIRedeemed"), _
                  New TTXFieldMapping("RedemptionYear", "RedemptionYear")}


        Me.TTXFieldMappings = ttxFieldMappings
    End Sub
End Class

''' <summary>
''' Violations and sanctions mapping. It is the only first argument here without the _ttx suffix, so
''' VendorViolationsandSanctions must be kept exactly as written.
''' </summary>
Public Class VendorViolationsReportMapping
    Inherits TTXTableMapping
    Public Sub New()
        MyBase.New("VendorViolationsandSanctions", "VendorViolationReportItem")
        ' Most pairs differ between sides: VendorName with TradeName, Class with Classification,
        ' Type with ViolationTypeCode, ViolationDate with OccurredDate, Activity with
        ' EventActivity and Fine with FineAssessed.
        Dim ttxFieldMappings As TTXFieldMapping() = {  _
            New TTXFieldMapping("VendorID", "VendorID"), _
            New TTXFieldMapping("StampNumber", "StampNumber"), _
            New TTXFieldMapping("VendorName", "TradeName"), _
            New TTXFieldMapping("Class", "Classification"), _
            New TTXFieldMapping("Type", "ViolationTypeCode"), _
            New TTXFieldMapping("ViolationDate", "OccurredDate"), _
            New TTXFieldMapping("Activity", "EventActivity"), _
            New TTXFieldMapping("Fine", "FineAssessed"), _
            New TTXFieldMapping("SanctionPoints", "SanctionPoints"), _
            New TTXFieldMapping("CriterionValue", "CriterionValue")}
        Me.TTXFieldMappings = ttxFieldMappings

    End Sub

End Class

''' <summary>
''' Sanction points mapping with four pairs. TradeName goes with VendorName, and VendorID with
''' VendorId, which differ only in case.
''' </summary>
Public Class VendorSanctionsReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VendorSanctionPoints_ttx", "VendorSanctionPoints")

        Dim ttxFieldMappings As TTXFieldMapping() = {
                New TTXFieldMapping("VendorID", "VendorId"),
                New TTXFieldMapping("TradeName", "VendorName"),
                New TTXFieldMapping("CurrentStatus", "CurrentStatus"),
                New TTXFieldMapping("SanctionPoints", "SanctionPoints")}

        Me.TTXFieldMappings = ttxFieldMappings

    End Sub

End Class

''' <summary>
''' No-redemption mapping with six pairs. It has no second address line, and state and zip are named
''' PhysicalState and PhysicalZip on both sides.
''' </summary>
Public Class VendorsWithNoRedemptionsInLast90DaysReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VendorsNoRdmd90Days_ttx", "VendorNoRedemptionListItems")
        Dim ttxFieldMappings As TTXFieldMapping() =
            {New TTXFieldMapping("VendorId", "VendorId"),
             New TTXFieldMapping("TradeName", "TradeName"),
             New TTXFieldMapping("PhysicalAddress1", "PhysicalAddress1"),
             New TTXFieldMapping("PhysicalCity", "PhysicalCity"),
             New TTXFieldMapping("PhysicalState", "PhysicalState"),
             New TTXFieldMapping("PhysicalZip", "PhysicalZip")}

        Me.TTXFieldMappings = ttxFieldMappings
    End Sub
End Class


''' <summary>
''' Pending price list mapping. Three address pairs take second names spelled PhysicalAddressone,
''' PhysicalAddresstwo and PhysicalZipcode, so those sides differ from their first names.
''' </summary>
Public Class VendorswithPendingPriceListsReportMappings
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VendorPendingPrice_ttx", "VendorPendingPriceListItem")

        Dim ttxFieldMappings As TTXFieldMapping() = {  _
        New TTXFieldMapping("VendorId", "VendorId"), _
        New TTXFieldMapping("TradeName", "TradeName"), _
        New TTXFieldMapping("PhysicalAddress1", "PhysicalAddressone"), _
        New TTXFieldMapping("PhysicalAddress2", "PhysicalAddresstwo"), _
        New TTXFieldMapping("PhysicalCity", "PhysicalCity"), _
        New TTXFieldMapping("PhysicalZipCode", "PhysicalZipcode"), _
        New TTXFieldMapping("TelePhone", "TelePhone"), _
        New TTXFieldMapping("PriceListDate", "PriceListDate")}

        Me.TTXFieldMappings = ttxFieldMappings
    End Sub
End Class

''' <summary>
''' Participant ratio mapping. The count pair takes PartcipantCount first and ParticipantCount
''' second; the other five pairs repeat one name.
''' </summary>
Public Class VendorParticipantRatioReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VendorParticipantRatio_ttx", "VendorParticipantRatio")

        Dim ttxFieldMappings As TTXFieldMapping() = {
                New TTXFieldMapping("City", "City"),
                New TTXFieldMapping("Zip", "Zip"),
                New TTXFieldMapping("Vendor", "Vendor"),
                New TTXFieldMapping("PartcipantCount", "ParticipantCount"),
                New TTXFieldMapping("VendorId", "VendorId"),
                New TTXFieldMapping("County", "County")}


        Me.TTXFieldMappings = ttxFieldMappings
    End Sub
End Class

''' <summary>
''' Without-monitoring mapping. It shares its first argument with VendorMonitoringReportMapping and
''' is distinguished by VendorWithoutMonitoringReportListItem and its eight pairs.
''' </summary>
Public Class VendorWithoutMonitoringReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VendorMonitoring_ttx", "VendorWithoutMonitoringReportListItem")

        Dim ttxFieldMappings As TTXFieldMapping() = {  _
        New TTXFieldMapping("VendorId", "VendorId"), _
        New TTXFieldMapping("VendorName", "VendorName"), _
         New TTXFieldMapping("VisitType", "VisitType"), _
        New TTXFieldMapping("LastVisitDate", "LastVisitDate"), _
        New TTXFieldMapping("VisitReason", "VisitReason"), _
        New TTXFieldMapping("ViolationDescription", "ViolationDescription"), _
        New TTXFieldMapping("SanctionPoints", "SanctionPoints"), _
        New TTXFieldMapping("MonitoringVisitId", "MonitoringVisitId")}

        Me.TTXFieldMappings = ttxFieldMappings
    End Sub
End Class


''' <summary>
''' Vendor listing mapping. Its date pairs map to string-named members: TerminationDate to
''' TerminationDateAsString and ReinstateDate to ReInstateDateAsString.
''' </summary>
Public Class VendorListingReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VendorListing_ttx", "VendorListing")

        ' Other differing pairs are VendorID with VendorId, TradeName with VendorName, PeerGroup
        ' with Peergroup, PhysicalState with PhysicalStateCode, PhysicalZip with PhysicalZipCode
        ' and CURRENTSTATUS with CurrentStatus.
        Dim ttxFieldMappings As TTXFieldMapping() = {  _
                New TTXFieldMapping("VendorID", "VendorId"), _
                New TTXFieldMapping("TradeName", "VendorName"), _
                New TTXFieldMapping("PeerGroup", "Peergroup"), _
                New TTXFieldMapping("PhysicalAddress1", "PhysicalAddress1"), _
                New TTXFieldMapping("PhysicalCity", "PhysicalCity"), _
                New TTXFieldMapping("PhysicalState", "PhysicalStateCode"), _
                New TTXFieldMapping("PhysicalZip", "PhysicalZipCode"), _
                New TTXFieldMapping("TerminationDate", "TerminationDateAsString"), _
                 New TTXFieldMapping("ReinstateDate", "ReInstateDateAsString"),
                New TTXFieldMapping("CURRENTSTATUS", "CurrentStatus")}

        Me.TTXFieldMappings = ttxFieldMappings
    End Sub
End Class

''' <summary>
''' Terminated vendors mapping with eight same-name pairs, ending with TerminatedDate and
''' AgencyName.
''' </summary>
Public Class TerminatedVendorsReportMappings
    Inherits TTXTableMapping
    Public Sub New()
        MyBase.New("TerminatedVendors_ttx", "TerminatedVendor")
        ' Uses implicit continuation except on two middle lines that end with an underscore; both
        ' forms are valid inside one initializer.
        Dim ttxFieldMappings As TTXFieldMapping() =
            {New TTXFieldMapping("VendorId", "VendorId"),
             New TTXFieldMapping("VendorName", "VendorName"),
             New TTXFieldMapping("PhysicalAddress1", "PhysicalAddress1"),
             New TTXFieldMapping("PhysicalAddress2", "PhysicalAddress2"),
             New TTXFieldMapping("PhysicalCity", "PhysicalCity"), _
             New TTXFieldMapping("PhysicalZipCode", "PhysicalZipCode"), _
             New TTXFieldMapping("TerminatedDate", "TerminatedDate"),
             New TTXFieldMapping("AgencyName", "AgencyName")}
        Me.TTXFieldMappings = ttxFieldMappings
    End Sub
End Class


''' <summary>
''' Violation summary mapping with eight same-name pairs, combining sanction details with AgencyId
''' and AgencyName.
''' </summary>
Public Class ViolationSummaryReportMappings
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("ViolationSummary_ttx", "ViolationSummaryListItem")

        Dim ttxFieldMappings As TTXFieldMapping() = {  _
                New TTXFieldMapping("VendorId", "VendorId"), _
                 New TTXFieldMapping("AgencyId", "AgencyId"), _
                New TTXFieldMapping("VendorName", "VendorName"), _
                New TTXFieldMapping("SanctionPoints", "SanctionPoints"), _
                New TTXFieldMapping("ViolationDescription", "ViolationDescription"), _
                New TTXFieldMapping("AssignedDate", "AssignedDate"), _
                New TTXFieldMapping("ExpireDate", "ExpireDate"), _
                New TTXFieldMapping("AgencyName", "AgencyName")}

        Me.TTXFieldMappings = ttxFieldMappings
    End Sub
End Class
