' Describes the columns of the HouseholdChangeEbt table for GsChangeHouseholdId. GetMappings
' assembles thirteen FieldMapping entries in this order: two numeric ids, five step-done flags,
' the audit user ids and dates, a ReissueFullBenefits flag and a FoodPackageProration code. Each
' entry lists nullability, alias, data type, length, column name and property name, and column and
' property names are identical throughout. Every call produces a new list and returns it.
Namespace Mapping

    ''' <summary>
    ''' Declared Public, whereas GoalContactMapping and GsControlMapping have no modifier and so are
    ''' Friend. This mapping can therefore be reached from outside its assembly.
    ''' </summary>
    Public Module GsChangeHouseholdIdMapping

#Region " Constants "

        ''' <summary>
        ''' Rows for GsChangeHouseholdId live in HouseholdChangeEbt, not in a table named after
        ''' the class.
        ''' </summary>
        Public Const TABLE_NAME As String = "HouseholdChangeEbt"
        ''' <summary>
        ''' Every entry receives this empty alias; GetMappings does not read TABLE_NAME itself.
        ''' </summary>
        Public Const TABLE_ALIAS As String = ""

#End Region

#Region " Class Variables "

        ''' <summary>
        ''' Receives each newly built list and is overwritten on the next call. Nothing here reads
        ''' it except the Return.
        ''' </summary>
        Private mFieldMappings As DRALENIA.BPDS.DataAccess.FieldMappings

#End Region

#Region " Methods "

        ''' <summary>
        ''' map fields to/from table and their values
        ''' </summary>
        Public Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            ' Built anew on each call; mFieldMappings keeps only the last result. StateWicId
            ' and HouseholdChangeEbtId are the not-nullable numeric columns, matching the
            ' Integer properties. Every step flag is a nullable Boolean column. The
            ' FoodPackageProration length comes from Rule.MaxLengths, so a longer code must be
            ' allowed there as well.
            mFieldMappings = New DRALENIA.BPDS.DataAccess.FieldMappings( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNotNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csNumeric, _
                    0, "StateWicId", "StateWicId"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNotNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csNumeric, _
                    0, "HouseholdChangeEbtId", "HouseholdChangeEbtId"), _
                 New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
                    0, "IsDetermineNewHouseholdDone", "IsDetermineNewHouseholdDone"), _
                 New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
                    0, "IsRemoveBenefitsDone", "IsRemoveBenefitsDone"), _
                 New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
                    0, "IsRemoveCardsDone", "IsRemoveCardsDone"), _
                 New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
                    0, "IsReviewNewHHDone", "IsReviewNewHHDone"), _
                 New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
                    0, "IsAddBenefitsNewHouseholdDone", "IsAddBenefitsNewHouseholdDone"), _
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
                    0, "ModifyDate", "ModifyDate"), _
                 New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csBoolean, _
                    0, "ReissueFullBenefits", "ReissueFullBenefits"), _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    DRALENIA.BPDS.DataAccess.ColumnDef.csNullable, _
                    TABLE_ALIAS, DRALENIA.BPDS.DataAccess.FieldMapping.DataTypeEnum.csText, _
                    CInt(Rule.MaxLengths.csFoodPackageProrationCode), "FoodPackageProration", "FoodPackageProration") _
                )

            ' The list is not grouped by type. ReissueFullBenefits, a Boolean, follows the audit
            ' columns rather than the other flags, and FoodPackageProration comes last. The
            ' user-id columns here are nullable with 60 characters, unlike GoalContact's
            ' 30-character not-nullable CreateUserId. StateWicId is csNumeric here but csText of
            ' length 60 in HealthnoteMapping.
            Return mFieldMappings

        End Function

#End Region

    End Module

End Namespace
