' Lists the nineteen columns of the GsControl table for the GsControl business object, which
' assigns the result to FieldMappings in InitObject and loads FieldValues from it. The entries
' follow the same order as the class's fields: CertificationId, the thirteen step flags that
' SetStatus writes, HasSysAssgnPriority, then the four audit columns. Each Boolean entry has
' length 0, and the two user-id columns allow 60 characters.
Namespace Mapping
''' <summary>
''' Columns for GsControl. The first name of each FieldMapping is the column and the second is the
''' property; here they match.
''' </summary>
Module GsControlMapping

#Region " Constants "

    ''' <summary>
    ''' TABLE_NAME matches the class name, unlike the table used by GsChangeHouseholdIdMapping.
    ''' GetMappings itself does not read it.
    ''' </summary>
    Public Const TABLE_NAME As String = "GsControl"
    ''' <summary>
    ''' Empty alias shared by all nineteen entries.
    ''' </summary>
    Public Const TABLE_ALIAS As String = ""

#End Region

#Region " Class Variables "

    ''' <summary>
    ''' Overwritten with a new list on each call. A reference kept from an earlier call is a list
    ''' separate from any later one.
    ''' </summary>
    Private mFieldMappings As DRALENIA.BPDS.DataAccess.FieldMappings

#End Region

#Region " GetMappings "

    ''' <summary>
    ''' map fields to/from table and their values
    ''' </summary>
    Public Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        ' Built anew on each call; mFieldMappings keeps only the last. CertificationId is the one
        ' not-nullable column. Every flag that GsControl.SetStatus sets needs an entry here,
        ' because a property without an entry is not mapped to any column.
        mFieldMappings = New DRALENIA.BPDS.DataAccess.FieldMappings( _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNotNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csNumeric, _
            0, "CertificationId", "CertificationId"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "IsDemographicsEntered", "IsDemographicsEntered"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "IsHealthInfoEntered", "IsHealthInfoEntered"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "IsHWBEntered", "IsHWBEntered"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "IsImmunizationEntered", "IsImmunizationEntered"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "IsVenaEntered", "IsVenaEntered"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "IsRiskfactorEntered", "IsRiskfactorEntered"), _
             New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "IsReferralOthProgEntered", "IsReferralOthProgEntered"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "IsNutritionedEntered", "IsNutritionedEntered"), _
             New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "IsFoodPrescriptionEntered", "IsFoodPrescriptionEntered"), _
             New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "IsSOAPNoteEntered", "IsSOAPNoteEntered"), _
             New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "IsCPAFollowUpEntered", "IsCPAFollowUpEntered"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "IsIssueChecksEntered", "IsIssueChecksEntered"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "IsEBTHouseholdDemoEntered", "IsEBTHouseholdDemoEntered"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
            DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
            TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
            0, "HasSysAssgnPriority", "HasSysAssgnPriority"), _
            New DRALENIA.BPDS.DataAccess.FieldMapping( _
               DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
               TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
               60, "CreateUserId", "CreateUserId"), _
           New DRALENIA.BPDS.DataAccess.FieldMapping( _
               DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
               TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csDateTime, _
               0, "CreateDate", "CreateDate"), _
           New DRALENIA.BPDS.DataAccess.FieldMapping( _
               DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
               TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
               60, "ModifyUserId", "ModifyUserId"), _
           New DRALENIA.BPDS.DataAccess.FieldMapping( _
               DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
               TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csDateTime, _
               0, "ModifyDate", "ModifyDate") _
            )

        ' A new step flag needs a csNullable csBoolean entry of length 0 whose second name equals
        ' the new property's name exactly, as the thirteen existing flags have. Example:
        ' SetStatus(csVENA, True) changes IsVenaEntered, which this list pairs with the
        ' IsVenaEntered column in its sixth entry. Removing an entry here does not remove the
        ' property from GsControl.
        Return mFieldMappings

    End Function

#End Region

End Module
End Namespace
