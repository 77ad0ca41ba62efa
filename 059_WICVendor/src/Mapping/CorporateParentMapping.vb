' Maps the CORPORATEPARENT table. Each new row's CorporateParentId comes from the GetNextValue
' stored procedure, and the collection is given an ascending sort on Name. Option Strict On covers
' only this file, so implicit narrowing conversions are compile errors here. The nested Columns
' class exposes property names as constants, so filters can name fields without repeating string
' literals.
Option Strict On
Namespace Mapping
	Public Class CorporateParentMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
		Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
			Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
			With mappings
				.TableName = "CORPORATEPARENT"
				' The OrderbyClause is created here but only filled and assigned to OrderBy at the
				' end of the With block. Without that assignment this mapping would set no
				' ordering.
				Dim order As New DRALENIA.BPDS.DataAccess.OrderbyClause
				Dim id_Generator As New DRALENIA.BPDS.ValueGenerator
				With id_Generator
					.By = DRALENIA.BPDS.ValueGenerator.Method.StoredProcedure
					.Function = "GetNextValue"
					.Parameters.Add("keycode", "CorporateParent")
					' This is read when GetMappings runs, so the user passed to GetNextValue is
					' the current thread principal at that call.
					.Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
					.Parameters.Add("CorporateParentId", "")
					.On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
					.OutputPropertyName = "CorporateParentId"
				End With
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CorporateParentId", "CORPORATEPARENTID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0, id_Generator))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Name", "NAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 50))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Telephone", "TELEPHONE", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 10))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FederalTaxNumber", "FEDERALTAXNUMBER", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 10))
                ' UsecorpParentBankAccount is a one-character field stored beside the bank name,
                ' transit number and account number fields.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UsecorpParentBankAccount", "USECORPPARENTBANKACCOUNT", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BankName", "BANKNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 50))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BankTransitNumber", "BANKTRANSITNUMBER", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 25))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BankAccountNumber", "BANKACCOUNTNUMBER", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 25))
				' HeadquarterID is nine characters; Telephone above and FaxNumber further down
				' both allow ten.
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HeadquarterID", "HEADQUARTERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 9))

				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 1))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DoNotCompare))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modify))
				.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EmailAddress", "EMAILADDRESS", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 100))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FaxNumber", "FAXNBR", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 10))
				' The sort is on the 50-character Name field, ascending.
				order.Add("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
				.OrderBy = order
			End With
			Return mappings
		End Function

		''' <summary>Property names of the mapped fields, for filters and list binding.</summary>
		Public Class Columns
			''' <summary>
			''' Each constant repeats a property name given as the first FieldMapping argument
			''' above, so renaming a mapped property means changing its constant too.
			''' </summary>
			Public Const CorporateParentId As String = "CorporateParentId"
			Public Const Name As String = "Name"
		End Class
	End Class
End Namespace
