' Maps store types to the STORETYPE table. GetMappings first builds a ValueGenerator that fetches
' the next StoreTypeId from the GetNextValue database sequence function, passing a key code, the
' current user name and the id parameter. It then adds the fields with that generator on the id. A
' nested Columns class exposes property-name constants for callers.
Option Strict On
Option Explicit On
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Imports System.Threading


Namespace Mapping

	Public Class StoreTypeMapping
		Inherits MappingBase

		Public Shared Function GetMappings() As DataAccess.FieldMappings
			Dim mappings As New FieldMappings
			Dim generator As New ValueGenerator()
			generator.By = ValueGenerator.Method.SequenceFunction
			generator.Function = "GetNextValue"
			generator.Parameters.Add("keycode", "StoreType")
			' The user name is read from Thread.CurrentPrincipal when GetMappings runs, so a
			' FieldMappings set built under one principal keeps that name if it is reused by
			' another.
			generator.Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
			generator.Parameters.Add("StoreTypeId", "")
			generator.On = ValueGenerator.Mode.Database
			generator.OutputPropertyName = "StoreTypeId"
			With mappings
				.TableName = "STORETYPE"
				.Add(New FieldMapping("StoreTypeId", "STORETYPEID", True, "Int32", DataType.Decimal, 0, generator))
				.Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 40))
				.Add(New FieldMapping("VendorTypeCode", "VENDORTYPE", False, "String", DataType.String, 1))
				.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertOnly))
				.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateInsertOnly))
				.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateOnly))
				.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.DateUpdateOnly))
			End With
			Return mappings
		End Function

		''' <summary>Property names of the mapped fields, for filters and list binding.</summary>
		Public Class Columns
			''' <summary>
			''' These constants must equal the first arguments passed for StoreTypeId and
			''' Description above; renaming a property there without updating them leaves filters
			''' and bindings pointing at a name no mapping has.
			''' </summary>
			Public Const StoreTypeId As String = "StoreTypeId"
			Public Const Description As String = "Description"
		End Class
	End Class
End Namespace
