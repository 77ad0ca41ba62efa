Option Strict On
Option Explicit On

Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    ''' <summary>
    ''' This a class  FiscalYearMapping which defines field mappings for the FISCALYEAR 
    ''' table. WhenEver A New Table is created a new class needs to be created this class should define
    ''' the table level mapping and also the field level mapping. This class inherits from the MappingBase class.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Class FiscalYearMapping
        Inherits MappingBase
        ''' <summary>
        ''' The GetMappings returns a collection of field level mappings to the calling class.
        ''' </summary>
        ''' <returns>Return the fieldsmappings.</returns>
        ''' <remarks>This function is define as a Shared as we do not want the class to be initialized, when 
        ''' a method is defined as a shared this is the implementation of the singleton pattern. 
        ''' </remarks>
        Public Shared Function GetMappings() As FieldMappings

            ' A new set is built on each call, so callers do not share one instance.
            Dim mappings As FieldMappings = New FieldMappings()

            ' FISCALYEARID is the only key and is a four-character string, not an integer like the
            ' ACCTGYR year columns in the other mappings. Ids are therefore compared as text, so
            ' "0100" and "100" are different ids. IsReadyToSend pairs a Boolean property with a
            ' one-character text column. SentDate has no FieldTypeEnum argument, so unlike
            ' CREATEDTTM and MODIFYDTTM its value is supplied by the calling class. The four audit
            ' columns take their values from their FieldTypeEnum settings, and the user id columns
            ' hold 20 characters.
            With mappings
                ' The tablename property is set to the name of the table this class is mapping
                ' as FiscalYearMapping class is defining the field level mapping for the table
                ' FISCALYEAR we are setting the TableName to FISCALYEAR
                .TableName = "FISCALYEAR"

                ' FisalYearId is the property of BusinessObject FiscalYear
                ' this property is mapped to the Column(Field) FISCALYEARID of the Table FISCALYEAR
                ' This is a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to True.
                ' Please refer to WIC.Entity.FiscalYear   BusinessObject. 
                .Add(New FieldMapping("FiscalYearId", "FISCALYEARID", True, "String", DataType.Varchar, 4))

                ' IsReadyToSend is the property of BusinessObject FiscalYear
                ' this property is mapped to the Column(Field) READYTOSEND of the Table FISCALYEAR
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
                ' Please refer to WIC.Entity.FiscalYear   BusinessObject. 
                .Add(New FieldMapping("IsReadyToSend", "READYTOSEND", False, "Boolean", DataType.Varchar, 1))

                ' SentDate is the property of BusinessObject FiscalYear
                ' this property is mapped to the Column(Field) SENTDATE of the Table FISCALYEAR
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
                ' Please refer to WIC.Entity.FiscalYear   BusinessObject. 
                .Add(New FieldMapping("SentDate", "SENTDATE", False, "Date", DataType.DateTime, 0))

                ' CreateUser is the property of the Businessobject FiscalYear
                ' this property is mapped to the Column(Field) CREATEUSERID of the Table FISCALYEAR
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database user in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to CreateUser
                ' Please refer to WIC.Entity.FiscalYear   BusinessObject. 
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.CreateUser))

                ' CreateDate is the property of the Businessobject FiscalYear
                ' this property is mapped to the Column(Field) CREATEDTTM of the Table FISCALYEAR
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database Datetime in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to CreateDate 
                ' Please refer to WIC.Entity.FiscalYear   BusinessObject. 
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))

                ' ModifyUser is the property of the Businessobject FiscalYear
                ' this property is mapped to the Column(Field) MODIFYUSERID of the Table FISCALYEAR
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database user in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to ModifyUser
                ' Please refer to WIC.Entity.FiscalYear   BusinessObject. 
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.ModifyUser))

                ' ModifyDate is the property of the Businessobject FiscalYear
                ' this property is mapped to the Column(Field) MODIFYDTTM of the Table FISCALYEAR
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database Datetime in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to ModifyDate 
                ' Please refer to WIC.Entity.FiscalYear   BusinessObject. 
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

            End With

            ' This returns one key, two data and four audit mappings.
            Return mappings

        End Function

    End Class

End Namespace
