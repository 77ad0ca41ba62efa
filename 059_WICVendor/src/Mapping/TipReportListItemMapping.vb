' Maps the rows of V_TIP_REPORT onto a report list item that combines vendor address, store type,
' contract and authorization dates and a set of yes or no flags. GetMappings builds and returns a
' new FieldMappings on each call; no entry is passed True in the third argument or given a field
' kind, so there is no key or audit field.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Vendor.BusinessObjects
Imports db = DRALENIA.BPDS.DataAccess.DataType

Namespace Mapping
    Public Class TipReportListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_TIP_REPORT"
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", db.String, 6))
                ' VendorName is read from the TRADENAME column rather than from a column named for
                ' the vendor name.
                .Add(New FieldMapping("VendorName", "TRADENAME", False, "String", db.String, 50))
                .Add(New FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", False, "String", db.String, 50))
                .Add(New FieldMapping("PhysicalAddress2", "PHYSICALADDRESS2", False, "String", db.String, 50))
                .Add(New FieldMapping("PhysicalCity", "PHYSICALCITY", False, "String", db.String, 30))
                .Add(New FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", False, "String", db.String, 9))
                ' VendorStoreType and AverageMonthlyRedemption are added without a size argument,
                ' unlike every other entry here.
                .Add(New FieldMapping("VendorStoreType", "STORETYPEID", False, "Int32", db.Integer))
                ' From here on most flags are declared Boolean over one-character string columns,
                ' and their column names mix upper and lower case as passed.
                .Add(New FieldMapping("HasPerformedMonitoringVisit", "MONITORINGVISITPERFORMED", False, "Boolean", db.String, 1))
                .Add(New FieldMapping("AverageMonthlyRedemption", "avgwicredemption", False, "Decimal", db.Integer))
                .Add(New FieldMapping("ContractDate", "contractstartdate", False, "Date", db.Date, 0))
                .Add(New FieldMapping("HasTrafficked", "traffick", False, "Boolean", db.String, 1))
                .Add(New FieldMapping("HasPerformedAudit", "auditperformed", False, "Boolean", db.String, 1))
                .Add(New FieldMapping("HasPerformedTraining", "trainingperformed", False, "Boolean", db.String, 1))
                .Add(New FieldMapping("SanctionIssued", "sanctionissued", False, "Boolean", db.String, 1))
                .Add(New FieldMapping("ContractNotRenewed", "CONTRACTNOTRENEWED", False, "Boolean", db.String, 1))
                ' DisqualificationReason is a one-character string, not a Boolean, though it sits
                ' among the flags.
                .Add(New FieldMapping("DisqualificationReason", "DISQUALIFICATIONREASON", False, "String", db.String, 1))
                .Add(New FieldMapping("ReferredToFSP", "REFERREDTOFSP", False, "Boolean", db.String, 1))
                .Add(New FieldMapping("HasPerformedComplianceBuy", "complianceperformed", False, "Boolean", db.String, 1))
                .Add(New FieldMapping("IsHighRisk", "highrisk", False, "Boolean", db.String, 1))
                .Add(New FieldMapping("HasOvercharged", "overcharged", False, "Boolean", db.String, 1))
                ' The authorization number is limited to 6 characters, the same size as VendorId.
                .Add(New FieldMapping("FSStampAuthorizationNumber", "fsauthorizationnumber", False, "String", db.String, 6))
                .Add(New FieldMapping("AuthorizationDate", "authorizationdate", False, "Date", db.Date, 0))
                .Add(New FieldMapping("HasSubstitutedFood", "SUBSTITUTEDFOOD", False, "Boolean", db.String, 1))
                .Add(New FieldMapping("HasSubstitutedNonFood", "SUBSTITUTEDNONFOOD", False, "Boolean", db.String, 1))
                .Add(New FieldMapping("HasOtherViolations", "OTHERVIOLATIONS", False, "Boolean", db.String, 1))
                ' Property ContactInitDate reads column DATEINITCONTRACT, a different name.
                .Add(New FieldMapping("ContactInitDate", "DATEINITCONTRACT", False, "Date", db.Date, 0))
                ' StateCode maps to the two-character PHYSICALSTATECD column and is the last entry
                ' added.
                .Add(New FieldMapping("StateCode", "PHYSICALSTATECD", False, "String", db.String, 2))
            End With
            Return mappings
        End Function

    End Class

End Namespace
