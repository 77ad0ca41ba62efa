' Maps the SummaryStatisticsBreastfeedingListItem entity onto the V_BREASTFEEDING_STATISTICS view.
' GetMappings builds a new FieldMappings object on each call and adds the two agency columns
' followed by many Int32 count columns. Every mapping passes False as its third argument, and
' every count column has length 0. The count columns come in fixed groups: four outcome suffixes
' per age point, and a plain and a Mom3MonPart form of each age band. Nothing is stored between
' calls, so each caller gets its own collection.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    ' Summary description for SummaryStatisticsBreastfeedingListItemMapping
    Public Class SummaryStatisticsBreastfeedingListItemMapping
        Inherits MappingBase
        ''' <summary>
        ''' Returns the mappings for SummaryStatisticsBreastfeedingListItem entity
        ''' </summary>
        ''' <returns>The <see cref="FieldMappings">field mappings</see> for SummaryStatisticsBreastfeedingListItem entity.</returns>
        Public Shared Function GetMappings() As FieldMappings
            Dim fieldMappings As New FieldMappings()

            With fieldMappings
                ' The source is a view rather than the tables used by the status mapping, and
                ' these mappings contain no Create or Modify audit fields.
                .TableName = "V_BREASTFEEDING_STATISTICS"
                ' AgencyId has length 3, as in the other mappings, and AgencyDesc reads the
                ' AGENCYNAME column. Both use the shorter constructor form without a field type
                ' argument.
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyDesc", "AGENCYNAME", False, "String", DataType.String, 50))

                ' Each age point has four counts with the suffixes Yes, No, Un and InComp. The
                ' property name and the column name differ only in letter case.
                .Add(New FieldMapping("Age3rdMonthEverBFYes", "AGE3RDMONTHEVERBFYES", False, "Int32", DataType.Int, 0))
                .Add(New FieldMapping("Age3rdMonthEverBFNo", "AGE3RDMONTHEVERBFNO", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age3rdMonthEverBFUn", "AGE3RDMONTHEVERBFUN", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age3rdMonthEverBFInComp", "AGE3RDMONTHEVERBFINCOMP", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                ' This group repeats the four 3rd-month suffixes for the Mom3MonPart form, so each
                ' age point has eight counts in all.
                .Add(New FieldMapping("Age3rdMonthMom3MonPartEverBFYes", "AGE3RDMONTHMOM3MONPARTEVERBFYES", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age3rdMonthMom3MonPartEverBFNo", "AGE3RDMONTHMOM3MONPARTEVERBFNO", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age3rdMonthMom3MonPartEverBFUn", "AGE3RDMONTHMOM3MONPARTEVERBFUN", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age3rdMonthMom3MonPartEverBFInComp", "AGE3RDMONTHMOM3MONPARTEVERBFINCOMP", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                ' The 1-year and 24-month groups follow the same pattern of four suffixes, each
                ' with a Mom3MonPart repeat. The 1-year names carry the extra CurBF segment.
                .Add(New FieldMapping("Age1YearEverBFCurBFYes", "AGE1YEAREVERBFCURBFYES", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age1YearEverBFCurBFNo", "AGE1YEAREVERBFCURBFNO", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age1YearEverBFCurBFUn", "AGE1YEAREVERBFCURBFUN", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age1YearEverBFCurBFInComp", "AGE1YEAREVERBFCURBFINCOMP", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                .Add(New FieldMapping("Age1YearMom3MonPartEverBFCurBFYes", "AGE1YEARMOM3MONPARTEVERBFCURBFYES", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age1YearMom3MonPartEverBFCurBFNo", "AGE1YEARMOM3MONPARTEVERBFCURBFNO", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age1YearMom3MonPartEverBFCurBFUn", "AGE1YEARMOM3MONPARTEVERBFCURBFUN", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age1YearMom3MonPartEverBFCurBFInComp", "AGE1YEARMOM3MONPARTEVERBFCURBFINCOMP", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                .Add(New FieldMapping("Age24MonthsEverBFYes", "AGE24MONTHSEVERBFYES", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age24MonthsEverBFNo", "AGE24MONTHSEVERBFNO", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age24MonthsEverBFUn", "AGE24MONTHSEVERBFUN", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age24MonthsEverBFInComp", "AGE24MONTHSEVERBFINCOMP", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                .Add(New FieldMapping("Age24MonthsMom3MonPartEverBFYes", "AGE24MONTHSMOM3MONPARTEVERBFYES", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age24MonthsMom3MonPartEverBFNo", "AGE24MONTHSMOM3MONPARTEVERBFNO", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age24MonthsMom3MonPartEverBFUn", "AGE24MONTHSMOM3MONPARTEVERBFUN", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age24MonthsMom3MonPartEverBFInComp", "AGE24MONTHSMOM3MONPARTEVERBFINCOMP", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))


                ' Each age band from Age1Day to Age3Months has a plain count and a Mom3MonPart
                ' count, added as adjacent pairs.
                .Add(New FieldMapping("Age1Day", "AGE1DAY", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                ' For several Mom3MonPart bands the column name does not follow the property name.
                ' The string must match the view's column exactly, so it cannot be rebuilt from
                ' the property name.
                .Add(New FieldMapping("Age1DayMom3MonPart", "AGD0HWAFKE6OYKGYGY", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age2To3Days", "AGE2TO3DAYS", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age2To3DaysMom3MonPart", "AGQ2QN0QJOBOIZ1PKJULGY", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age4To7Days", "AGE4TO7DAYS", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age4To7DaysMom3MonPart", "AGV4YD9WPRSYJT3YGBDWSF", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age2Weeks", "AGE2WEEKS", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age2WeeksMom3MonPart", "AGQ1DMEOVPMG2KTYAUPJ", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age3Weeks", "AGE3WEEKS", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age3WeeksMom3MonPart", "AGJ1SDYMSZIL0RRDFUEV", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age4To8Weeks", "AGE4TO8WEEKS", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age4To8WeeksMom3MonPart", "AGB7BL7MFQGSMJL5BQKZUEK", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                ' The 3-month band also has StillBF counts, again in a plain and a Mom3MonPart
                ' form.
                .Add(New FieldMapping("Age3Months", "AGE3MONTHS", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age3MonthsMom3MonPart", "AGE3MONTHSMOM3MONPART", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age3MonthsStillBF", "AGE3MONTHSSTILLBF", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age3MonthsStillBFMom3MonPart", "AGE3MONTHSSTILLBFMOM3MONPART", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                ' Incomplete and IncompleteMom3MonPart close the age-band pairs, using the same
                ' plain and Mom3MonPart split.
                .Add(New FieldMapping("Incomplete", "INCOMPLETE", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("IncompleteMom3MonPart", "INCOMPLETEMOM3MONPART", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                ' In this block and the one below, the property name and the column name are the
                ' same string. Renaming either side means changing both arguments together.
                .Add(New FieldMapping("Agk2kwKnieyHuorKAImhBGDcj", "Agk2kwKnieyHuorKAImhBGDcj", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Agw9lvJtahjHgisHXHvgYPHy", "Agw9lvJtahjHgisHXHvgYPHy", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Ags1ngCitfyUpfhBVVpsKUSp", "Ags1ngCitfyUpfhBVVpsKUSp", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                ' Age3rdMonthEverBFCurBFInComp keeps its mixed-case spelling in the column
                ' argument, unlike the upper-case columns above. The view's column must use
                ' exactly this text.
                .Add(New FieldMapping("Age3rdMonthEverBFCurBFInComp", "Age3rdMonthEverBFCurBFInComp", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                ' This block has the same layout as the one above: three mappings with identical
                ' property and column names, followed by a Mom3MonPart CurBF InComp count.
                .Add(New FieldMapping("Agn9adKzwzdKvc3OlkUmacZdhcIQUweDBBtf", "Agn9adKzwzdKvc3OlkUmacZdhcIQUweDBBtf", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Agx4txEfqewEfe6HorBwoxKyegRWBhmZHTl", "Agx4txEfqewEfe6HorBwoxKyegRWBhmZHTl", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Agg1ubIgqvbRvo2WlcHqnqYkuhHKTkpIMPv", "Agg1ubIgqvbRvo2WlcHqnqYkuhHKTkpIMPv", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age3rdMonthMom3MonPartEverBFCurBFInComp", "Age3rdMonthMom3MonPartEverBFCurBFInComp", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
            End With
            ' The caller receives the new FieldMappings object with the view name and every count
            ' column added.
            Return fieldMappings
        End Function

    End Class
End Namespace
