Option Strict On
Option Explicit On

Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    ''' <summary>
    ''' This a class  FinancialAccountSummaryMapping which defines field mappings for the  
    ''' table FINANCIALACCOUNTSUMMARY. WhenEver A New Table is created a new class needs to be created this class 
    ''' should define the table level mapping and also the field level mapping. This class inherits 
    ''' from the MappingBase class.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Class FinancialAccountSummaryMapping
        Inherits MappingBase

        ''' <summary>
        ''' The GetMappings returns a collection of field level mappings to the calling class.
        ''' </summary>
        ''' <returns>Return the fieldsmappings.</returns>
        ''' <remarks>This function is define as a Shared as we do not want the class to be initialized, when 
        ''' a method is defined as a shared this is the implementation of the singleton pattern. 
        ''' </remarks>
        Public Shared Function GetMappings() As FieldMappings


            ' The set is built anew on each call, as in the other mapping classes here, so callers
            ' never share one instance.
            Dim mappings As FieldMappings = New FieldMappings()
            ' The tablename property is set to the name of the table this class is mapping
            ' as the FinancialAccountSummaryMapping class is defining the field level mapping for 
            ' table FINANCIALACCOUNTSUMMARY so we are setting the TableName to FINANCIALACCOUNTSUMMARY
            With mappings
                ' The key has six parts: FUNDID, FINACCTCD, NATURALACCTCD, ACCTGYR, ACCTGPERIOD
                ' and VALUETYPECD. A summary row is therefore one amount per fund, financial
                ' account, natural account, year, period and value type. Two rows that match in
                ' the first five parts but differ in VALUETYPECD are separate records. The value
                ' type key is a single character. The year property here is named
                ' AccountingYearCode, while AccountingPeriodMapping and
                ' FundObligationVariantMapping name the same ACCTGYR column AccountingYear. FundId
                ' and FinancialAccountCode lead the key and are the same pair that forms the whole
                ' key of FUNDFINANCIALACCT. The audit columns take their values from their
                ' FieldTypeEnum settings, and the user id columns hold 20 characters.
                .TableName = "FINANCIALACCOUNTSUMMARY"

                ' FundId is the property of BusinessObject
                ' this property is mapped to the Column(Field) FUNDID of the Table FINANCIALACCOUNTSUMMARY
                ' This is a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to True.
                .Add(New FieldMapping("FundId", "FUNDID", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                ' FinancialAccountCode is the property of BusinessObject
                ' this property is mapped to the Column(Field) FINACCTCD of the Table FINANCIALACCOUNTSUMMARY
                ' This is a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to True.
                .Add(New FieldMapping("FinancialAccountCode", "FINACCTCD", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                ' NaturalAccountCode is the property of BusinessObject
                ' this property is mapped to the Column(Field) NATURALACCTCD of the Table FINANCIALACCOUNTSUMMARY
                ' This is a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to True.
                .Add(New FieldMapping("NaturalAccountCode", "NATURALACCTCD", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                ' AccountingYearCode is the property of BusinessObject
                ' this property is mapped to the Column(Field) ACCTGYR of the Table FINANCIALACCOUNTSUMMARY
                ' This is a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to True.             
                .Add(New FieldMapping("AccountingYearCode", "ACCTGYR", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                ' AccountingPeriod is the property of BusinessObject
                ' this property is mapped to the Column(Field) ACCTGPERIOD of the Table FINANCIALACCOUNTSUMMARY
                ' This is a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to True.             
                .Add(New FieldMapping("AccountingPeriod", "ACCTGPERIOD", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))


                ' ValueTypeCode is the property of BusinessObject
                ' this property is mapped to the Column(Field) VALUETYPECD of the Table FINANCIALACCOUNTSUMMARY
                ' This is a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to True.             
                .Add(New FieldMapping("ValueTypeCode", "VALUETYPECD", True, "String", DataType.Varchar, 1))

                ' SummaryAmount is the property of BusinessObject
                ' this property is mapped to the Column(Field) SUMMARYAMT of the Table FINANCIALACCOUNTSUMMARY
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will be supplying values for this property from  the calling class.
                .Add(New FieldMapping("SummaryAmount", "SUMMARYAMT", False, "Decimal", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                ' CreateUser is the Property of the businessobject 
                ' this property is mapped to the Column(Field) CREATEUSERID of the Table FINANCIALACCOUNTSUMMARY
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database user in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to CreateUser
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.CreateUser))

                ' CreateDate is the Property of the businessobject 
                ' this property is mapped to the Column(Field) CREATEDTTM of the Table FINANCIALACCOUNTSUMMARY
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database Datetime in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to CreateDate 
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))

                ' ModifyUser is the Property of the businessobject 
                ' this property is mapped to the Column(Field) MODIFYUSERID of the Table FINANCIALACCOUNTSUMMARY
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database user in the Stored Procedure
                ' in the Database. we specify the auto population by setting the FieldType to ModifyUser
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.ModifyUser))

                ' ModifyDate is the Property of the businessobject 
                ' this property is mapped to the Column(Field) MODIFYDTTM of the Table FINANCIALACCOUNTSUMMARY
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property as
                ' we will be auto populating this field using the Database Datetime in the Stored Procedure
                '   in the Database. we specify the auto population by setting the FieldType to ModifyDate 
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

            End With

            ' This returns the six key columns, SUMMARYAMT and the four audit columns.
            Return mappings

        End Function

    End Class

End Namespace
