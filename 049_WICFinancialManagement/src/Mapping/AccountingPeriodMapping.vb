Option Strict On
Option Explicit On

Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    ''' <summary>
    ''' This a class  AccountingPeriodMapping which defines field mappings for the ACCOUNTINGPERIOD 
    ''' table. WhenEver A New Table is created a new class needs to be created this class should define
    ''' the table level mapping and also the field level mapping. This class inherits from the MappingBase class.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Class AccountingPeriodMapping
        Inherits MappingBase

        ''' <summary>
        ''' The GetMappings returns a collection of field level mappings to the calling class.
        ''' </summary>
        ''' <returns>Return the fieldsmappings.</returns>
        ''' <remarks>This function is define as a Shared as we do not want the class to be initialized, when 
        ''' a method is defined as a shared this is the implementation of the singleton pattern. 
        ''' </remarks>
        Public Shared Function GetMappings() As FieldMappings


            ' A fresh FieldMappings is built on every call, so a caller that alters the returned
            ' set does not change what the next caller gets.
            Dim mappings As FieldMappings = New FieldMappings()
            ' The tablename property is set to the name of the table this class is mapping
            ' as AccountingPeriodMapping class is defining the field level mapping for the table
            ' ACCOUNTINGPERIOD we are setting the TableName to ACCOUNTINGPERIOD
            With mappings
                ' The table key is the pair ACCTGYR and ACCTGPERIOD, giving one row per period of
                ' a year. Two rows may share a period number as long as their years differ. The
                ' first string of each FieldMapping is the business object's property name,
                ' written as it must appear on the object. The period property is
                ' AccountingPeriodValue, not AccountingPeriod, and IsAcocuntingPeriodOpen is
                ' spelled as it stands. Changing a property name or its string here alone leaves
                ' the two out of step. IsAcocuntingPeriodOpen pairs a Boolean property with a
                ' one-character text column. AccountingPeriodDescription holds up to 50
                ' characters. StartDate and EndDate carry length 0, like every DateTime mapping in
                ' these classes. The four audit columns take the FieldTypeEnum values CreateDate,
                ' CreateUser, ModifyDate and ModifyUser rather than values from the calling class.
                ' The two user id columns hold 20 characters.
                .TableName = "ACCOUNTINGPERIOD"

                ' AccountingYear is the property of the BusinessObject AccountingPeriod
                ' this property is mapped to the Column(Field) ACCTGYR of the Table ACCOUNTINGPERIOD
                ' This is a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to True.
                ' Please refer to WIC.Entity.AccountingPeriod   BusinessObject. 
                .Add(New FieldMapping("AccountingYear", "ACCTGYR", True, "Int32", DataType.Int, 0,
                                      FieldMapping.FieldTypeEnum.Normal))

                ' AccountingPeriod is the property of the BusinessObject AccountingPeriod
                ' this property is mapped to the Column(Field) ACCTGPERIOD of the Table ACCOUNTINGPERIOD
                ' This is a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to True.
                ' Please refer to WIC.Entity.AccountingPeriod   BusinessObject. 
                .Add(New FieldMapping("AccountingPeriodValue", "ACCTGPERIOD", True, "Int32", DataType.Int, 0,
                                      FieldMapping.FieldTypeEnum.Normal))
                ' IsAcocuntingPeriodOpen is the property of the BusinessObject AccountingPeriod
                ' this property is mapped to the Column(Field) ACCTGPERIODSTATUSCD of the Table ACCOUNTINGPERIOD
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
                ' Please refer to WIC.Entity.AccountingPeriod   BusinessObject. 
                .Add(New FieldMapping("IsAcocuntingPeriodOpen", "ACCTGPERIODSTATUSCD", False, "Boolean", DataType.Varchar, 1))


                ' AccountingPeriodDescription is the property of the BusinessObject AccountingPeriod
                ' this property is mapped to the Column(Field) ACCTGPERIODDESC of the Table ACCOUNTINGPERIOD
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
                ' Please refer to WIC.Entity.AccountingPeriod   BusinessObject. 
                .Add(New FieldMapping("AccountingPeriodDescription", "ACCTGPERIODDESC", False, "String", DataType.Varchar, 50))

                ' StartDate   is the property of the BusinessObject AccountingPeriod
                ' this property is mapped to the Column(Field) STARTDT of the Table ACCOUNTINGPERIOD
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
                ' Accounting period table is not acceptable to send a startdate so we are not specifying a length    
                .Add(New FieldMapping("StartDate", "STARTDT", False, "Date", DataType.DateTime, 0))

                ' EndDate   is the property of the BusinessObject AccountingPeriod
                ' this property is mapped to the Column(Field) ENDDT of the Table ACCOUNTINGPERIOD
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
                ' Accounting period table is not acceptable to send a Enddate so we are not specifying a length
                .Add(New FieldMapping("EndDate", "ENDDT", False, "Date", DataType.DateTime, 0))


                ' ModifyDate is the property of the BusinessObject AccountingPeriod
                ' this property is mapped to the Column(Field) MODIFYDTTM of the Table ACCOUNTINGPERIOD
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database Datetime in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to ModifyDate 
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

                ' ModifyUser is the property of the BusinessObject AccountingPeriod
                ' this property is mapped to the Column(Field) MODIFYUSERID of the Table ACCOUNTINGPERIOD
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database user in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to ModifyUser
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.ModifyUser))

                ' CreateDate is the property of the BusinessObject AccountingPeriod
                ' this property is mapped to the Column(Field) CREATEDTTM of the Table ACCOUNTINGPERIOD
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database Datetime in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to CreateDate 
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))


                ' CreateUser is the property of the BusinessObject AccountingPeriod
                ' this property is mapped to the Column(Field) CREATEUSERID of the Table ACCOUNTINGPERIOD
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database user in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to CreateUser
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.CreateUser))

            End With

            ' This returns the set built above with the table name already filled in, so callers
            ' need not set it.
            Return mappings

        End Function

    End Class

End Namespace
