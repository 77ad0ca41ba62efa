Option Strict On
Option Explicit On

Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
	''' <summary>
	''' This a class  FundMapping which defines field mappings for the FUND table. 
	''' WhenEver A New Table is created a new class needs to be created this class should define
	''' the table level mapping and also the field level mapping. This class inherits from 
	''' the MappingBase class.
	''' </summary>
	''' <remarks>
	''' </remarks>
	Public Class FundMapping
		Inherits MappingBase
		''' <summary>
		''' The GetMappings returns a collection of field level mappings to the calling class.
		''' </summary>
		''' <returns>Return the fieldsmappings.</returns>
		''' <remarks>This function is define as a Shared as we do not want the class to be initialized, when 
		''' a method is defined as a shared this is the implementation of the singleton pattern. 
		''' </remarks>
		Public Shared Function GetMappings() As FieldMappings
			' The set is built on every call together with a new ValueGenerator, so each mapping
			' set has its own generator.
			Dim mappings As FieldMappings = New FieldMappings()
            ' The generator supplies FundId instead of the calling class.
            Dim vg1 As ValueGenerator = New ValueGenerator()
            ' The DataBase method means the value comes from a database call, named on the next
            ' line.
            vg1.By = ValueGenerator.Method.DataBase
            ' GetNextValue receives the three parameters added below.
            vg1.Function = "GetNextValue"
            ' The Keycode parameter is the constant text Fund for this table.
            vg1.Parameters.Add("Keycode", "Fund")
            ' The user name is read once, here, when GetMappings runs. It is the identity of the
            ' principal on the calling thread at that moment, not at the moment of the insert.
            vg1.Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
            ' FundId is passed with an empty string value.
            vg1.Parameters.Add("FundId", "")
            ' The generator is set to the Insert mode.
            vg1.On = ValueGenerator.Mode.Insert
            ' The generated value is written to the FundId property, which is the key mapped
            ' below.
            vg1.OutputPropertyName = "FundId"

			' vg1 is configured before the FundId mapping is added, and that mapping takes it in
			' place of a FieldTypeEnum value. FundId is the only key of FUND. The text columns fix
			' maximum lengths: FundName 120, Address1 and Address2 50, City 30, ContactLastName
			' 25, ContactFirstName and TelephoneNumber 20, ContactSalutation 5 and ZipCode 9.
			' StateCode, FundProgramCode and FundSubClassCode allow 2, and FundClassCode,
			' FundTypeCode, FiscalYearType and FundStatusCode allow 1. A nine-character ZipCode
			' holds a ZIP+4 only without its hyphen, for example 123456789 rather than 12345-6789.
			' BeginFiscalPeriod is an integer, not a date. The four audit columns take their
			' values from their FieldTypeEnum settings.
			With mappings
                ' The tablename property is set to the name of the table this class is mapping
                ' as FundMapping class is defining the field level mapping for the table
                ' FUND we are setting the TableName to FUND
				.TableName = "FUND"

                ' FundId is the property of BusinessObject
				' this property is mapped to the Column(Field) FUNDID of the Table FUND
				' This is a Key Field hence we are setting the IsKey property of the Field mapping 
				' to True.
                .Add(New FieldMapping("FundId", "FUNDID", True, "Int32", DataType.Int, 0, vg1))


                ' FundName is the property of BusinessObject
				' this property is mapped to the Column(Field) FUNDNAME of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("FundName", "FUNDNAME", False, "String", DataType.Varchar, 120))

                ' FundProgramCode is the property of BusinessObject
				' this property is mapped to the Column(Field) FUNDPROGRAMCD of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("FundProgramCode", "FUNDPROGRAMCD", False, "String", DataType.Varchar, 2))

                ' FundClassCode is the property of BusinessObject
				' this property is mapped to the Column(Field) FUNDCLASSCD of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("FundClassCode", "FUNDCLASSCD", False, "String", DataType.Varchar, 1))

                ' FundSubClassCode is the property of BusinessObject
				' this property is mapped to the Column(Field) FUNDSUBCLASSCD of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("FundSubClassCode", "FUNDSUBCLASSCD", False, "String", DataType.Varchar, 2))

                ' FundTypeCode is the property of BusinessObject
				' this property is mapped to the Column(Field) FUNDTYPECD of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("FundTypeCode", "FUNDTYPECD", False, "String", DataType.Varchar, 1))

                ' FiscalYearType is the property of BusinessObject
				' this property is mapped to the Column(Field) FISCALYRTYPECD of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("FiscalYearType", "FISCALYRTYPECD", False, "String", DataType.Varchar, 1))

                ' FundStatusCode is the property of BusinessObject
				' this property is mapped to the Column(Field) FUNDSTATUSCD of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("FundStatusCode", "FUNDSTATUSCD", False, "String", DataType.Varchar, 1))

                ' BeginFiscalPeriod is the property of BusinessObject
				' this property is mapped to the Column(Field) BEGINFISCALPERIOD of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("BeginFiscalPeriod", "BEGINFISCALPERIOD", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                ' Address1 is the property of BusinessObject
				' this property is mapped to the Column(Field) ADDRESS1 of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("Address1", "ADDRESS1", False, "String", DataType.Varchar, 50))

                ' Address2 is the property of BusinessObject
				' this property is mapped to the Column(Field) ADDRESS2 of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("Address2", "ADDRESS2", False, "String", DataType.Varchar, 50))

                ' City is the property of BusinessObject
				' this property is mapped to the Column(Field) CITY of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("City", "CITY", False, "String", DataType.Varchar, 30))

                ' StateCode is the property of BusinessObject
				' this property is mapped to the Column(Field) STATECD of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("StateCode", "STATECD", False, "String", DataType.Varchar, 2))

                ' ZipCode is the property of BusinessObject
				' this property is mapped to the Column(Field) ZIPCODE of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("ZipCode", "ZIPCODE", False, "String", DataType.Varchar, 9))

                ' ContactSalutation is the property of BusinessObject
				' this property is mapped to the Column(Field) CONTACTSALUTATION of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("ContactSalutation", "CONTACTSALUTATION", False, "String", DataType.Varchar, 5))

                ' ContactFirstName is the property of BusinessObject
				' this property is mapped to the Column(Field) CONTACTFIRSTNAME of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("ContactFirstName", "CONTACTFIRSTNAME", False, "String", DataType.Varchar, 20))

                ' ContactLastName is the property of BusinessObject
				' this property is mapped to the Column(Field) CONTACTLASTNAME of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("ContactLastName", "CONTACTLASTNAME", False, "String", DataType.Varchar, 25))

                ' TelephoneNumber is the property of BusinessObject
				' this property is mapped to the Column(Field) TELEPHONE of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
				.Add(New FieldMapping("TelephoneNumber", "TELEPHONE", False, "String", DataType.Varchar, 20))

                ' CreateUser is the property of the Businessobject Fund
				' this property is mapped to the Column(Field) CREATEUSERID of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will also not be supplying values for this property as
				' we will be auto populating this field using the Database user in the Stored Procedure
				' in the Database. we specify the auto population by setting the FieldType to CreateUser
				.Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.CreateUser))

                ' CreateDate is the property of the Businessobject Fund
				' this property is mapped to the Column(Field) CREATEDTTM of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will also not be supplying values for this property as
				' we will be auto populating this field using the Database Datetime in the Stored Procedure
				' in the Database. we specify the auto population by setting the FieldType to CreateDate 
				.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))

                ' ModifyUser is the property of the Businessobject Fund
				' this property is mapped to the Column(Field) MODIFYUSERID of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will also not be supplying values for this property as
				' we will be auto populating this field using the Database user in the Stored Procedure
				' in the Database. we specify the auto population by setting the FieldType to ModifyUser
				.Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.ModifyUser))

                ' ModifyDate is the property of the Businessobject Fund
				' this property is mapped to the Column(Field) MODIFYDTTM of the Table FUND
				' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
				' to False. As it is nOt a Key we will also not be supplying values for this property as
				' we will be auto populating this field using the Database Datetime in the Stored Procedure
				' in the Database. we specify the auto population by setting the FieldType to ModifyDate 
				.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

			End With

			' This returns the key, data and audit mappings, and the generator is reached through
			' the FundId mapping.
			Return mappings

		End Function

	End Class

End Namespace
