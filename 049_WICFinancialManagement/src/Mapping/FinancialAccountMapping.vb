Option Strict On
Option Explicit On

Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    ''' <summary>
    ''' This a class  FinancialAccountMapping which defines field mappings for the FINANCIALACCOUNT 
    ''' table. WhenEver A New Table is created a new class needs to be created this class should define
    ''' the table level mapping and also the field level mapping. This class inherits from the MappingBase class.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Class FinancialAccountMapping
        Inherits MappingBase
        ''' <summary>
        ''' The GetMappings returns a collection of field level mappings to the calling class.
        ''' </summary>
        ''' <returns>Return the fieldsmappings.</returns>
        ''' <remarks>This function is define as a Shared as we do not want the class to be initialized, when 
        ''' a method is defined as a shared this is the implementation of the singleton pattern. 
        ''' </remarks>
        Public Shared Function GetMappings() As FieldMappings

            ' A new FieldMappings is built per call, so changes a caller makes to the returned set
            ' stay with that caller.
            Dim mappings As FieldMappings = New FieldMappings()

            ' FINACCTCD is the only key here, so each financial account code names one row. The
            ' same column is one of six key parts in FINANCIALACCOUNTSUMMARY and one of two in
            ' FUNDFINANCIALACCT. All three map it as Int32 on a property named
            ' FinancialAccountCode. FinancialAccountName holds up to 50 characters, so a longer
            ' name does not fit the column. The user id audit columns hold 20 characters. The four
            ' audit values come from their FieldTypeEnum settings, not from the calling class.
            With mappings
                ' The tablename property is set to the name of the table this class is mapping
                ' as FinancialAccountMapping class is defining the field level mapping for the table
                ' FINANCIALACCOUNT we are setting the TableName to FINANCIALACCOUNT
                .TableName = "FINANCIALACCOUNT"

                ' FinancialAccountCode is the property of BusinessObject FinancialAccount
                ' this property is mapped to the Column(Field) FINACCTCD of the Table FINANCIALACCOUNT
                ' This is a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to True.
                ' Please refer to WIC.Entity.FinancialAccount   BusinessObject. 
                .Add(New FieldMapping("FinancialAccountCode", "FINACCTCD", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                ' FinancialAccountName is the property of BusinessObject FinancialAccount
                ' this property is mapped to the Column(Field) FINACCTNAME of the Table FINANCIALACCOUNT
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
                ' Please refer to WIC.Entity.FinancialAccount   BusinessObject. 
                .Add(New FieldMapping("FinancialAccountName", "FINACCTNAME", False, "String", DataType.Varchar, 50))

                ' CreateUser is the property of the Businessobject FinancialAccount
                ' this property is mapped to the Column(Field) CREATEUSERID of the Table FINANCIALACCOUNT
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database user in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to CreateUser
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.CreateUser))

                ' CreateDate is the property of the Businessobject FinancialAccount
                ' this property is mapped to the Column(Field) CREATEDTTM of the Table FINANCIALACCOUNT
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database Datetime in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to CreateDate 
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))

                ' ModifyUser is the property of the Businessobject FinancialAccount
                ' this property is mapped to the Column(Field) MODIFYUSERID of the Table FINANCIALACCOUNT
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database user in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to ModifyUser
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.ModifyUser))

                ' ModifyDate is the property of the Businessobject FinancialAccount
                ' this property is mapped to the Column(Field) MODIFYDTTM of the Table FINANCIALACCOUNT
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database Datetime in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to ModifyDate 
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

            End With

            ' The returned set maps one key, one name and four audit columns.
            Return mappings

        End Function

    End Class

End Namespace
