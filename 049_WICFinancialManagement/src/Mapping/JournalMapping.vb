' Maps the JOURNAL table and has new journal ids supplied by a value generator. GetMappings
' configures the ValueGenerator first and then passes it to the JournalId entry in place of a
' field type, so the generator must be complete before that entry is added. The generator is
' rebuilt on each call, and it reads the current thread's user name at that moment.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports System.Threading

Namespace Mapping
    Public Class JournalMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings
            Dim valueGenerator As ValueGenerator
            valueGenerator = New ValueGenerator

            With valueGenerator
                ' The generator is incremental, runs on insert, and calls GetNextValue with the
                ' key code Journal. The id is read back through the parameter named in
                ' OutputPropertyName.
                .By = ValueGenerator.Method.Incremental
                .Function = "GetNextValue"
                .Parameters.Add("Keycode", "Journal")
                ' Thread.CurrentPrincipal.Identity.Name is read when GetMappings runs, so a
                ' mapping kept and reused later would still carry the user of the thread that
                ' built it.
                .Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
                .Parameters.Add("JRNLID", "") 'This parameter is required to return Journal Id
                .On = ValueGenerator.Mode.Insert
                ' This name matches the key of the empty JRNLID parameter above and the column of
                ' the JournalId entry, so a rename has to cover all three.
                .OutputPropertyName = "JRNLID"
            End With

            With mappings
                .TableName = "JOURNAL"
                ' JournalId is the only entry with True as its third argument and the only one
                ' given the generator instead of a field type.
                .Add(New FieldMapping("JournalId", "JRNLID", True, "Int32", DataType.Numeric, FieldMapping.Zero, valueGenerator))
                .Add(New FieldMapping("AccountingYear", "ACCTGYR", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("AccountingPeriod", "ACCTGPERIOD", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("JournalTypeCode", "JRNLTYPECD", False, "String", DataType.Text, 2))
                .Add(New FieldMapping("UserId", "USERID", False, "String", DataType.Text, 20))
                .Add(New FieldMapping("JournalPostingDate", "JRNLPOSTDT", False, "Date", DataType.DateTime, FieldMapping.Zero))
                .Add(New FieldMapping("JournalStatusCode", "JRNLSTATUSCD", False, "String", DataType.Text, 1))
                .Add(New FieldMapping("JournalDescription", "JRNLDESC", False, "String", DataType.Text, 200))
                .Add(New FieldMapping("ValueTypeCode", "VALUETYPECD", False, "String", DataType.Text, 2))
                .Add(New FieldMapping("AccrualCode", "ACCRUALCD", False, "String", DataType.Text, 1))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, FieldMapping.Zero, FieldMapping.FieldTypeEnum.ModifyDate))
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.Text, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, FieldMapping.Zero, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.Text, 20, FieldMapping.FieldTypeEnum.CreateUser))
            End With

            Return mappings

        End Function
    End Class
End Namespace
