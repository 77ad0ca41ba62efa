' Describes how each column of the EbtAuthorizedUpc table pairs with a named value, its type and
' its length, and returns a FieldMappings built fresh on each call. The entries cover item
' identity, pricing and category data, yes/no flags held as text, and four audit columns tagged
' with FieldTypeEnum roles. No sort order is set.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.FieldMapping

Namespace Mapping

	Public Class UpcMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

#Region "Public Shared Methods"
		Public Shared Function GetMappings() As FieldMappings
			Dim fms As New FieldMappings With {
				.TableName = "EbtAuthorizedUpc"
			}

			' UpcCd and StateCd are the only entries passing True as the third argument. Every
			' other field passes False.
			fms.Add(New FieldMapping("UpcCd", "UpcCd", True, "String", DataType.Varchar, 20))
			fms.Add(New FieldMapping("StateCd", "StateCd", True, "String", DataType.Varchar, 2))
			fms.Add(New FieldMapping("UpcDescription", "UpcDESCRIPTION", False, "String", DataType.Varchar, 40))
			fms.Add(New FieldMapping("UnitOfMeasureCd", "UnitOfMeasureCd", False, "String", DataType.Varchar, 6))
            ' Numeric fields here give length 0 with an explicit FieldTypeEnum.Normal.
            ' DistributionItemID below gives length 10 and no role.
            fms.Add(New FieldMapping("UpcPackageSizeUnits", "UpcPackageSizeUnits", False, "Decimal", DataType.Numeric, 0, FieldTypeEnum.Normal))
            fms.Add(New FieldMapping("Quantity", "Quantity", False, "Decimal", DataType.Numeric, 0, FieldTypeEnum.Normal))
            ' IsAllowable and IsPLU are Boolean values stored in one-character Varchar columns,
            ' under different column names (Allowable, PLUInd).
            fms.Add(New FieldMapping("IsAllowable", "Allowable", False, "Boolean", DataType.Varchar, 1))
			fms.Add(New FieldMapping("StartDate", "StartDate", False, "Date", DataType.Date, 0))
            fms.Add(New FieldMapping("EndDate", "EndDate", False, "Date", DataType.Date, 0))
			fms.Add(New FieldMapping("IsPLU", "PLUInd", False, "Boolean", DataType.Varchar, 1))
			fms.Add(New FieldMapping("DistributionItemID", "DistributionItemID", False, "Int32", DataType.Numeric, 10))
            fms.Add(New FieldMapping("FoodCategory", "FOODCATEGORYCD", False, "String", DataType.Varchar, 2))
            fms.Add(New FieldMapping("FoodSubCategory", "FOODSUBCATEGORYCD", False, "String", DataType.Varchar, 3))
            ' From here on, most Varchar and Boolean entries give length 0 instead of the fixed
            ' widths used by the earlier fields.
            fms.Add(New FieldMapping("BenefitUnit", "BENEFITUNIT", False, "String", DataType.Varchar, 0))
            fms.Add(New FieldMapping("ItemPrice", "ITEMPRICE", False, "Decimal", DataType.Numeric, 0, FieldTypeEnum.Normal))
            fms.Add(New FieldMapping("PriceType", "PRICETYPE", False, "String", DataType.Varchar, 0))
            fms.Add(New FieldMapping("AcceptOrIdentificationCode", "CARDACCEPTORIDENTIFICATIONCODE", False, "String", DataType.Varchar, 0))
            fms.Add(New FieldMapping("PurchaseIndicator", "PURCHASEINDICATOR", False, "Int32", DataType.Numeric, 0, FieldTypeEnum.Normal))
            fms.Add(New FieldMapping("UpcLength", "UPCPLUDATALENGTH", False, "String", DataType.Varchar, 0))
            fms.Add(New FieldMapping("IsRebateItem", "REBATEITEM", False, "String", DataType.Varchar, 0))
            fms.Add(New FieldMapping("ShortDescription", "SHORTPRODUCTDESCRIPTION", False, "String", DataType.Varchar, 0))
            fms.Add(New FieldMapping("ProductStatus", "PRODUCTSTATUS", False, "String", DataType.Varchar, 0))
            fms.Add(New FieldMapping("IsPrescriptionRequired", "PRESCRIPTIONREQUIRED", False, "Boolean", DataType.Varchar, 0))
            fms.Add(New FieldMapping("IsManuallyAuthorized", "MANUALAUTHORIZATIONFLAG", False, "Boolean", DataType.Varchar, 0))

            ' These four entries carry FieldTypeEnum roles for the creating user, creation time,
            ' last updating user and last update time. They are the only entries whose role is
            ' something other than Normal.
            fms.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldTypeEnum.CreateUser))
            fms.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldTypeEnum.CreateDate))
            fms.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldTypeEnum.LastUpdateUser))
            fms.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldTypeEnum.LastUpdateDate))
            ' IncludeInInventoryAudit is a Boolean held in a one-character Char column, unlike the
            ' Varchar-backed flags above.
            fms.Add(New FieldMapping("IsIncludeInInventoryAudit", "IncludeInInventoryAudit", False, "Boolean", DataType.Char, 1))
            ' This is the only entry that passes no length, using the shorter constructor form.
            fms.Add(New FieldMapping("EbtMarCalculationMethod", "MARCalcMethod", False, "String", DataType.Char))
            Return fms
		End Function
#End Region
	End Class

End Namespace
