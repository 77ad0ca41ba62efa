' Builds the field-to-column map for the EBACCOUNT table and returns a new FieldMappings on every
' call. EBAccountId is the only key, and it is the only column here with a ValueGenerator. On
' create, that generator gets a new id by calling the database function GetNextEBAccountId,
' passing the machine id, and writes the result back to the EBAccountId property. The remaining
' columns pair each property with a column name, type and size.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.FieldMapping
Imports WIC.Common

Namespace Mapping

    Public Class EBAccountMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim MyMappings As FieldMappings
            MyMappings = New FieldMappings

            ' The generator runs only in OnCreate mode, so updates keep the existing id.
            ' OutputPropertyName routes the function's result back to EBAccountId.
            Dim EBAccountId_Generate As New ValueGenerator
            With EBAccountId_Generate
                .By = ValueGenerator.Method.CallDBFunction
                .Function = "GetNextEBAccountId"
                ' GetMachineId is evaluated each time GetMappings runs, not when a record is
                ' created.
                .Parameters.Add("MachineId", Common.Utilities.GetMachineId)
                .Parameters.Add("EBAccountId", "")
                .On = ValueGenerator.Mode.OnCreate
                .OutputPropertyName = "EBAccountId"
            End With

            With MyMappings
                .TableName = "EBACCOUNT"
                ' The arguments run: property name, column name, key flag, type name, DataType,
                ' size, and then either a ValueGenerator or a FieldTypeEnum tag. Non-string
                ' columns pass size 0.
                .Add(New FieldMapping("EBAccountId", "EBACCOUNTID", True, "Int32", DataType.Int32, 0, EBAccountId_Generate))
                ' ComplianceBuyId, BenefitPeriodStartDay and BenefitPeriodsToIssue are the three
                ' data columns here tagged RefUpdate.
                .Add(New FieldMapping("ComplianceBuyId", "COMPLIANCEBUYID", False, "Int32", DataType.Int32, 0, FieldTypeEnum.RefUpdate))
                .Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DataType.String, 8))
                .Add(New FieldMapping("EffectiveDate", "EFFECTIVEDTTM", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("TerminatedDate", "TERMINATEDDTTM", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("ReinstatedDate", "REINSTATEDDTTM", False, "Date", DataType.Date, 0))
                ' The property names end in "one" and "two" while their columns end in 1 and 2.
                ' Each proxy has a 25-character last name, a 20-character first name and a
                ' 1-character middle initial.
                .Add(New FieldMapping("AuthRepProxyLastNameone", "AUTHREPPROXYLASTNAME1", False, "String", DataType.String, 25))
                .Add(New FieldMapping("AuthRepProxyFirstNameone", "AUTHREPPROXYFIRSTNAME1", False, "String", DataType.String, 20))
                .Add(New FieldMapping("AuthRepProxyMiddleInitialone", "AUTHREPPROXYMIDDLEINITIAL1", False, "String", DataType.String, 1))
                .Add(New FieldMapping("AuthRepProxyLastNametwo", "AUTHREPPROXYLASTNAME2", False, "String", DataType.String, 25))
                .Add(New FieldMapping("AuthRepProxyFirstNametwo", "AUTHREPPROXYFIRSTNAME2", False, "String", DataType.String, 20))
                .Add(New FieldMapping("AuthRepProxyMiddleInitialtwo", "AUTHREPPROXYMIDDLEINITIAL2", False, "String", DataType.String, 1))
                .Add(New FieldMapping("BenefitPeriodStartDay", "BENEFITPERIODSTARTDAY", False, "Int32", DataType.Int32, 0, FieldTypeEnum.RefUpdate))
                .Add(New FieldMapping("BenefitPeriodsToIssue", "BENEFITPERIODSTOISSUE", False, "Int32", DataType.Int32, 0, FieldTypeEnum.RefUpdate))
                .Add(New FieldMapping("ComplianceBuy", "COMPLIANCEBUY", False, "String", DataType.String, 1))
                ' These four audit columns carry the UserAdd, TimeAdd, UserUpdate and TimeUpdate
                ' tags used by every mapping class here.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldTypeEnum.UserAdd))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldTypeEnum.TimeAdd))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldTypeEnum.UserUpdate))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldTypeEnum.TimeUpdate))
            End With

            Return MyMappings
        End Function
    End Class

End Namespace
