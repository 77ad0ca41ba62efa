Option Strict On
Option Explicit On

Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
	''' <summary>
	''' This a class  FundObligationVariantMapping which defines field mappings for the FUNDOBLIGATIONVARIANT 
	''' table. WhenEver A New Table is created a new class needs to be created this class should define
	''' the table level mapping and also the field level mapping. This class inherits from the MappingBase class.
	''' </summary>
	''' <remarks>
	''' </remarks>
	Public Class FundObligationVariantMapping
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

			' The key has three parts, STMTID, ACCTGYR and ACCTGPERIOD, so one statement has at
			' most one row per period of each year. A second row for the same statement, year and
			' period would repeat a key. The period property is named AccountingPeriodValue and
			' the year property AccountingYear, the same names AccountingPeriodMapping uses for
			' these columns. The three variant values are REDEMPTIONVARIANTVALUE,
			' CASELOADVARIANTVALUE and INFLATIONVARIANTVALUE. They are Decimal properties supplied
			' by the calling class, each mapped with length 9. The audit columns are added before
			' the data columns, and each takes its value from its FieldTypeEnum setting. The user
			' id columns hold 20 characters.
			With mappings
				' The tablename property is set to the name of the table this class is mapping
				' as FundObligationVariantMapping class is defining the field level mapping for the table
				' FUNDOBLIGATIONVARIANT we are setting the TableName to FUNDOBLIGATIONVARIANT
				.TableName = "FUNDOBLIGATIONVARIANT"

                ' StatementId is the property of BusinessObject FundObligationVariant
                ' this property is mapped to the Column(Field) STMTID of the Table FUNDOBLIGATIONVARIANT
                ' This is a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to True.
                ' Please refer to WIC.Entity.FundObligationVariant   BusinessObject. 
                .Add(New FieldMapping("StatementId", "STMTID", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                ' AccountingYear is the property of BusinessObject FundObligationVariant
                ' this property is mapped to the Column(Field) ACCTGYR of the Table FUNDOBLIGATIONVARIANT
                ' This is a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to True.
                ' Please refer to WIC.Entity.FundObligationVariant   BusinessObject. 
                .Add(New FieldMapping("AccountingYear", "ACCTGYR", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                ' AccountingPeriod is the property of BusinessObject FundObligationVariant
                ' this property is mapped to the Column(Field) ACCTGPERIOD of the Table FUNDOBLIGATIONVARIANT
                ' This is a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to True.
                ' Please refer to WIC.Entity.FundObligationVariant   BusinessObject. 
                .Add(New FieldMapping("AccountingPeriodValue", "ACCTGPERIOD", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))


                ' CreateUser is the property of the BusinessObject FundObligationVariant
                ' this property is mapped to the Column(Field) CREATEUSERID of the Table FUNDOBLIGATIONVARIANT
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database user in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to CreateUser
                ' PleasE Refer to WIC.Entity.FundObligationVariant  BusinessObject.
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.CreateUser))

                ' CreateDate is the property of the BusinessObject FundObligationVariant
                ' this property is mapped to the Column(Field) CREATEDTTM of the Table FUNDOBLIGATIONVARIANT
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database Datetime in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to CreateDate 
                ' PleasE Refer to WIC.Entity.FundObligationVariant  BusinessObject.
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))

                ' ModifyUser is the property of the BusinessObject FundObligationVariant
                ' this property is mapped to the Column(Field) MODIFYUSERID of the Table FUNDOBLIGATIONVARIANT
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database user in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to ModifyUser
                ' PleasE Refer to WIC.Entity.FundObligationVariant  BusinessObject.
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.ModifyUser))

                ' ModifyDate is the property of the BusinessObject FundObligationVariant
                ' this property is mapped to the Column(Field) MODIFYDTTM of the Table FUNDOBLIGATIONVARIANT
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database Datetime in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to ModifyDate 
                ' PleasE Refer to WIC.Entity.FundObligationVariant  BusinessObject.
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

                ' RedemptionVariantValue is the property of the BusinessObject FundObligationVariant
                ' this property is mapped to the Column(Field) REDEMPTIONVARIANTVALUE of the Table FUNDOBLIGATIONVARIANT
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
                ' PleasE Refer to WIC.Entity.FundObligationVariant  BusinessObject.
                .Add(New FieldMapping("RedemptionVariantValue", "REDEMPTIONVARIANTVALUE", False, "Decimal", DataType.Int, 9))

                ' CaseLoadVariantValue is the property of the BusinessObject FundObligationVariant
                ' this property is mapped to the Column(Field) CASELOADVARIANTVALUE of the Table FUNDOBLIGATIONVARIANT
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
                ' PleasE Refer to WIC.Entity.FundObligationVariant  BusinessObject.
                .Add(New FieldMapping("CaseLoadVariantValue", "CASELOADVARIANTVALUE", False, "Decimal", DataType.Int, 9))

                ' InflationVariantValue is the property of the BusinessObject FundObligationVariant
                ' this property is mapped to the Column(Field) INFLATIONVARIANTVALUE of the Table FUNDOBLIGATIONVARIANT
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
                ' PleasE Refer to WIC.Entity.FundObligationVariant  BusinessObject.
                .Add(New FieldMapping("InflationVariantValue", "INFLATIONVARIANTVALUE", False, "Decimal", DataType.Int, 9))

			End With

			' This returns three key, four audit and three variant value mappings.
			Return mappings

		End Function

	End Class

End Namespace
