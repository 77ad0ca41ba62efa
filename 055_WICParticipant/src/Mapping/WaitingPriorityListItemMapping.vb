' Builds the field map for the waiting-list summary view. A static factory fills a fresh
' FieldMappings with the view name and one FieldMapping per column, pairing each property name
' with its column name, type name, DataType and length. Five strings for agency, clinic and
' priority come first, then five Int32 totals tagged ReadOnly. MaterialCont and Materiall show how
' a map like this is used: it is assigned to FieldMappings before FieldValues.Load reads it.
Namespace Mapping

    ''' <summary>
    ''' Field map for the V_WAITINGLISTSUMMARY view. No entry has its third argument set to True.
    ''' </summary>
    Public Class WaitingPriorityListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Shadows hides MappingBase's member of the same name. Because the function is Shared, the
        ''' call does not dispatch through the base type, so callers must name
        ''' WaitingPriorityListItemMapping itself to get this map.
        ''' </summary>
        Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            ' A new collection is built on every call, so a caller that changes the map it
            ' receives does not alter the map later callers get.
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                '------------------------------------------------------------------------------
                '   Initialize.
                '------------------------------------------------------------------------------
                .TableName = "V_WAITINGLISTSUMMARY"

                '------------------------------------------------------------------------------
                '   Add fields.
                '------------------------------------------------------------------------------
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", _
                                "AGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
                ' AgencyName allows 50 characters while AgencyId allows 3, and the clinic pair
                ' below uses the same 3 and 50 widths.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyName", _
                                "AGENCYNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
                ' The ClinicId and ClinicName properties read the SERVICESITEID and
                ' SERVICESITENAME columns, so renaming either side breaks the pairing.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicId", _
                                "SERVICESITEID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicName", _
                                "SERVICESITENAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
                ' Priority reads CERTASSIGNEDPRIORITY as a 50-character string, not the
                ' one-character PRIORITY column of WAITINGLIST.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Priority", _
                                "CERTASSIGNEDPRIORITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
                ' The five TOT columns are Int32 totals tagged ReadOnly, with length 0.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TotalN", _
                                "TOTN", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ReadOnly))
                ' Each total's property name is Total followed by the column's last letter, so
                ' TOTB maps to TotalB.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TotalB", _
                                "TOTB", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ReadOnly))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TotalC", _
                                "TOTC", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ReadOnly))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TotalP", _
                                "TOTP", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ReadOnly))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TotalI", _
                                "TOTI", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ReadOnly))
            End With
            ' Returns the filled collection with ten entries; this function does not check for a
            ' repeated property or column name.
            Return mappings
        End Function

    End Class
End Namespace
