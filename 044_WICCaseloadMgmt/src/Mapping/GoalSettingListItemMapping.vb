' Maps the V_GOALSETTING view onto the goal-setting list item. Each row gives agency and site
' identity, a goal description, a WIC status, certification end and termination dates, and then
' outcome counts with matching percentages. GetMappings returns a new FieldMappings with
' twenty-five entries. The counts and percentages carry the Numeric field type.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
   ''' <summary>
   ''' Defines the database schema mapping for the GoalSettingListItem.
   ''' </summary>
   Public Class GoalSettingListItemMapping
      Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

      Public Shared Function GetMappings() As FieldMappings
         Dim result As New FieldMappings
         With result
            .TableName = "V_GOALSETTING"

            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.VarChar, 3))
            .Add(New FieldMapping("AgencyName", "AGENCYNAME", False, "String", DataType.VarChar, 50))
            ' The property name is given as ServceSiteId, exactly as written, while its column is
            ' SERVICESITEID. Any property that binds to this entry has to use that spelling.
            .Add(New FieldMapping("ServceSiteId", "SERVICESITEID", False, "String", DataType.VarChar, 3))
            .Add(New FieldMapping("ServiceSiteName", "SERVICESITENAME", False, "String", DataType.VarChar, 50))
            .Add(New FieldMapping("GoalDescription", "GOALDESCRIPTION", False, "String", DataType.VarChar, 135))
            ' Here WicStatus is an Int32 with the Numeric type, while the formula mappings treat a
            ' status column as a one-character string.
            .Add(New FieldMapping("WicStatus", "WICSTATUS", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("CertEndDate", "CERTENDDATE", False, "Date", DataType.Datetime, 0))
            ' The property name TerminationDate maps to the CERTTERMDATE column, so the property
            ' name does not match the column name.
            .Add(New FieldMapping("TerminationDate", "CERTTERMDATE", False, "Date", DataType.Datetime, 0))
            ' Nine counts follow, starting with SetGoalCount. Each count after SetGoalCount has a
            ' matching percentage further down, and SetGoalCount has none.
            .Add(New FieldMapping("SetGoalCount", "SETGOALCOUNT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("MetGoalCount", "METGOALCOUNT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("ContinuesGoalCount", "CONTINUESGOALCOUNT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("MetGoalPoorOutcomeCount", "METGOALPOOROUTCOMECOUNT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("TriedCount", "TRIEDCOUNT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("NeverTriedCount", "NEVERTRIEDCOUNT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("TriedButStoppedCount", "TRIEDBUTSTOPPEDCOUNT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("NoFollowupCount", "NOFOLLOWUPCOUNT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("NotSpecifiedCount", "NOTSPECIFIEDCOUNT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            ' The percentages are mapped as Int32, so each one can only hold a whole number. For
            ' example, a stored value of 33 arrives as 33, and the type has no room for a
            ' fraction.
            .Add(New FieldMapping("MetGoalPercent", "METGOALPERCENT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("ContinuesGoalPercent", "CONTINUESGOALPERCENT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("MetGoalPoorOutcomePercent", "METGOALPOOROUTCOMEPERCENT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("TriedPercent", "TRIEDPERCENT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("NeverTriedPercent", "NEVERTRIEDPERCENT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("TriedButStoppedPercent", "TRIEDBUTSTOPPEDPERCENT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("NoFollowupPercent", "NOFOLLOWUPPERCENT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            ' The property name NotspecifiedPercent has a lower-case s, while its column
            ' NOTSPECIFIEDPERCENT and the matching count property NotSpecifiedCount do not.
            .Add(New FieldMapping("NotspecifiedPercent", "NOTSPECIFIEDPERCENT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
         End With
         ' With five identity fields, a description, a status, two dates, nine counts and eight
         ' percentages, the collection holds 25 entries.
         Return result
      End Function
   End Class
End Namespace
