' Builds a fresh FieldMappings object on every call that ties service site properties to the
' SERVICESITE table. Each FieldMapping pairs a property with a column and gives a flag, a type
' name, a DataType, a length and, for some, a field kind. The finished set also carries a sort on
' agency and then site. Nothing is cached, so one caller changing the returned object does not
' affect another caller's copy.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

    Public Class ServiceSiteMapping : Inherits MappingBase

#Region "Mapping"
        Public Shared Function GetMappings() As FieldMappings
            Dim targetTable As String = "SERVICESITE"
            Dim mappings As New FieldMappings() With {.TableName = targetTable}


            ' AgencyId and ServiceSiteId are the only columns flagged True, so together they
            ' identify one site; both are three-character strings.
            mappings.Add(New FieldMapping("AgencyId", "AGENCYID", True, "String", DataType.String, 3))
            mappings.Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", True, "String", DataType.String, 3))

            mappings.Add(New FieldMapping("CountyCode", "COUNTYCD", False, "String", DataType.String, 3))
            mappings.Add(New FieldMapping("Areacode", "AREACODE", False, "String", DataType.String, 3))
            mappings.Add(New FieldMapping("IssuanceFrequencyCode", "ISSUANCEFREQUENCY", False, "String", DataType.String, 1))
            mappings.Add(New FieldMapping("FollowupMethodCode", "FOLLOWUPMETHOD", False, "String", DataType.String, 1))
            mappings.Add(New FieldMapping("FollowupFrequencyCode", "FOLLOWUPFREQUENCY", False, "String", DataType.String, 1))
            mappings.Add(New FieldMapping("IntroJuiceCode", "INTROJUICE", False, "String", DataType.String, 2))
            mappings.Add(New FieldMapping("IntroCerealCode", "INTROCEREAL", False, "String", DataType.String, 2))
            ' ChecksRequired is the only column here marked Nullable; like every non-string column
            ' in these mappings, it passes length 0.
            mappings.Add(New FieldMapping("ChecksRequired", "CHECKSREQUIRED", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Nullable))
            mappings.Add(New FieldMapping("DefaultLanguageCode", "DEFAULTLANGUAGE", False, "String", DataType.String, 1))
            ' IsCheckedOut is Boolean on the property side but a one-character String on the
            ' column side, and every Boolean flag below uses the same pairing.
            mappings.Add(New FieldMapping("IsCheckedOut", "CHECKEDOUT", False, "Boolean", DataType.String, 1))
            mappings.Add(New FieldMapping("Name", "SERVICESITENAME", False, "String", DataType.String, 50))
            mappings.Add(New FieldMapping("Address", "ADDRESS", False, "String", DataType.String, 50))
            mappings.Add(New FieldMapping("City", "CITY", False, "String", DataType.String, 30))
            mappings.Add(New FieldMapping("ZipCode", "ZIPCODE", False, "String", DataType.String, 9))
            mappings.Add(New FieldMapping("Telephone", "TELEPHONE", False, "String", DataType.String, 20))

            mappings.Add(New FieldMapping("StateCode", "STATECD", False, "String", DataType.String, 2))
            mappings.Add(New FieldMapping("LastCheckoutDate", "LASTCHECKOUTDTTM", False, "Date", DataType.DateTime, 0))
            mappings.Add(New FieldMapping("CheckedoutStatusCode", "CHECKOUTSTATUS", False, "String", DataType.String, 1))
            ' The checkout user allows 10 characters, against 20 for the audit user columns
            ' further down.
            mappings.Add(New FieldMapping("CheckedoutUser", "CHECKOUTUSER", False, "String", DataType.String, 10))
            mappings.Add(New FieldMapping("CheckedoutDate", "CHECKOUTDTTM", False, "Date", DataType.DateTime, 0))


            ' these columns let us know if the service site is set for issuing checks, vouchers, etc
            mappings.Add(New FieldMapping("CanIssueChecks", "FOODDELIVERYSYSTEMCHECK", False, "Boolean", DataType.String, 1))
            mappings.Add(New FieldMapping("CanIssueVouchers", "FOODDELIVERYSYSTEMVOUCHER", False, "Boolean", DataType.String, 1))
            mappings.Add(New FieldMapping("CanIssueDistributionLists", "FOODDELIVERYSYSTEMDIRECTDIST", False, "Boolean", DataType.String, 1))
            mappings.Add(New FieldMapping("CanIssueEbt", "FOODDELIVERYSYSTEMEBT", False, "Boolean", DataType.String, 1))
            mappings.Add(New FieldMapping("IsEbtCertified", "COMPLETEDEBTCERTIFICATION", False, "Boolean", DataType.String, 1))

            ' The four audit columns carry the InsertUser, InsertDate, UpdateUser and UpdateDate
            ' field kinds, which sets them apart from the plain data columns above.
            mappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertUser))
            mappings.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.InsertDate))
            mappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUser))
            mappings.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateDate))

            mappings.Add(New FieldMapping("EmailAddress", "EMAILADDRESS", False, "String", DataType.String, 100))
            mappings.Add(New FieldMapping("IsEmergencyBatch", "EMERGENCYBATCH", False, "Boolean", DataType.String, 1))


            ' The sort names properties, not columns, and the order of the Add calls sets
            ' precedence. For example, rows keyed (002, 001) and (001, 005) come back with 001/005
            ' first, and ServiceSiteId only decides between rows that share an agency.
            Dim orderBy As New OrderbyClause
            orderBy.Add("AgencyId", SortDirection.Asc)
            orderBy.Add("ServiceSiteId", SortDirection.Asc)
            mappings.OrderBy = orderBy
            Return mappings
        End Function
#End Region


    End Class

End Namespace
