Option Strict On
Option Explicit On

Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping
	''' <summary>
	''' This a class  FundFinancialAccountMapping which defines field mappings for the FUNDFINANCIALACCT 
	''' table. WhenEver A New Table is created a new class needs to be created this class should define
	''' the table level mapping and also the field level mapping. This class inherits from the MappingBase class.
	''' </summary>
	''' <remarks>
	''' </remarks>
	Public Class FundFinancialAccountMapping
		Inherits MappingBase

		''' <summary>
		''' The GetMappings returns a collection of field level mappings to the calling class.
		''' </summary>
		''' <returns>Return the fieldsmappings.</returns>
		''' <remarks>This function is define as a Shared as we do not want the class to be initialized, when 
		''' a method is defined as a shared this is the implementation of the singleton pattern. 
		''' </remarks>
		Public Shared Function GetMappings() As FieldMappings

			' A new set is built on each call.
			Dim mappings As FieldMappings = New FieldMappings()

			' Both mapped columns, FUNDID and FINACCTCD, are key columns, so a row is only a fund
			' and account pair. There is no non-key or audit column to write. The same pair opens
			' the key of FINANCIALACCOUNTSUMMARY.
			With mappings
				' The tablename property is set to the name of the table this class is mapping
				' as FundFinancialAccountMapping class is defining the field level mapping for the table
				' FUNDFINANCIALACCT we are setting the TableName to FUNDFINANCIALACCT
				.TableName = "FUNDFINANCIALACCT"

				' FundId is the property of BusinessObject FundFinancialAccount
				' this property is mapped to the Column(Field) FUNDID of the Table FUNDFINANCIALACCT
				' This is a Key Field hence we are setting the IsKey property of the Field mapping 
				' to True.
				.Add(New FieldMapping("FundId", "FUNDID", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

				' FinancialAccountCode is the property of BusinessObject FundFinancialAccount
				' this property is mapped to the Column(Field) FINACCTCD of the Table FUNDFINANCIALACCT
				' This is a Key Field hence we are setting the IsKey property of the Field mapping 
				' to True.
				.Add(New FieldMapping("FinancialAccountCode", "FINACCTCD", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

			End With

			' This returns exactly the two key mappings.
			Return mappings

		End Function

	End Class

End Namespace
