' Maps an income contact's properties to columns of the INCOMECONTACT table, and GetMappings
' returns a new FieldMappings on each call, so no instance is needed. Each entry pairs a property
' name with a column name, a type name, a DataType and a size. String fields carry their column
' width, while date and decimal fields pass 0. The adjunctive-program flags are Boolean
' properties, each paired with a two-character proof code. Four audit fields come before the last
' entry, OriginalScreenDate.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.Common

Namespace Mapping

    Public Class IncomeContactMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim fms As New FieldMappings

            With fms
                .TableName = "INCOMECONTACT"
                ' StateWicId and ScreenDate are the only entries here whose third argument is
                ' True. IncomeItemMapping flags the same pair on INCOMEITEM.
                .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
                .Add(New FieldMapping("ScreenDate", "SCREENDATE", True, "Date", DataType.Date, 0))
                .Add(New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("AnnualAmount", "ANNUALAMOUNT", False, "Decimal", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("MonthlyAmount", "MONTHLYAMOUNT", False, "Decimal", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("WeeklyAmount", "WEEKLYAMOUNT", False, "Decimal", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                ' HouseholdSize has the type name Int32 but DataType.Deci, like the amount fields.
                ' Only the type name, Int32 versus Decimal, tells integer properties from decimal
                ' ones.
                .Add(New FieldMapping("HouseholdSize", "HOUSEHOLDSIZE", False, "Int32", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("PresumptiveEligibilityDate", "PRESUMPTIVEELIGIBILITYDATE", False, "Date", DataType.Date, 0))
                ' Each Boolean flag maps to a string column of size 1, so the table holds one
                ' character per flag.
                .Add(New FieldMapping("IsPendingProof", "PENDINGPROOF", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsTanfParticipant", "TANF", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("UsesFoodStamps", "FOODSTAMPS", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsOnMedicaid", "MEDICAID", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("HasOtherAdjunctiveEligibility", "OTHER", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsFdpirParticipant", "FDPIR", False, "Boolean", DataType.String, 1))
                ' Proof codes are two characters wide, and each matches a flag above by name. For
                ' example, TanfProofCode goes with IsTanfParticipant, and OTHERPROOFCD goes with
                ' HasOtherAdjunctiveEligibility.
                .Add(New FieldMapping("TanfProofCode", "TANFPROOFCD", False, "String", DataType.String, 2))
                .Add(New FieldMapping("FoodStampsProofCode", "FOODSTAMPSPROOFCD", False, "String", DataType.String, 2))
                .Add(New FieldMapping("MedicaidProofCode", "MEDICAIDPROOFCD", False, "String", DataType.String, 2))
                .Add(New FieldMapping("OtherAdjunctiveEligibilityProofCode", "OTHERPROOFCD", False, "String", DataType.String, 2))
                .Add(New FieldMapping("FdpirProofCode", "FDPIRPROOFCD", False, "String", DataType.String, 2))
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
                ' Audit fields carry the CreateUser, CreateDate, ModifyUser and ModifyDate field
                ' types instead of Base. User IDs allow 20 characters.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
                .Add(New FieldMapping("OriginalScreenDate", "ORIGINALSCREENDATE", False, "Date", DataType.Date, 0))
            End With

            Return fms
        End Function

    End Class
End Namespace
