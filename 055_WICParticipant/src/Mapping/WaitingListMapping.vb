' Builds the field mapping set for the WAITINGLIST table. Each entry pairs a property name with a
' column name, a flag, a type name, a storage DataType and a length. GetMappings makes a new
' FieldMappings object on each call, so no caller shares or alters another's set. Flag-like
' properties are typed "Boolean" but stored as one-character strings, and the two audit date
' columns carry an extra field type marker.
Namespace Mapping

    Public Class WaitingListMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Shadows hides the base class GetMappings, and as a Shared method the version used
        ''' depends on the type named in the call: WaitingListMapping.GetMappings returns this set,
        ''' while a call made through MappingBase gets the base version.
        ''' </summary>
        Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                '------------------------------------------------------------------------------
                '   Initialize.
                '------------------------------------------------------------------------------
                .TableName = "WAITINGLIST"

                '------------------------------------------------------------------------------
                '   Add fields.
                '------------------------------------------------------------------------------
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", _
                                "STATEWICID", True, "String", DRALENIA.BPDS.DataAccess.DataType.String, 8))
                ' The third argument is True only for StateWicId and AddedDate; every later field
                ' passes False.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AddedDate", _
                                "ADDEDDATE", True, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))
                ' IsAddedTime maps to a column named TIMEADDED, so the property and column names
                ' don't line up here as they do for the other fields.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsAddedTime", _
                                "TIMEADDED", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HasCallPlaced", _
                                "CALLPLACED", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HasLetterSent", _
                                "LETTERSENT", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ApplicationDate", _
                                "APPLICATIONDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Priority", _
                                "PRIORITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HasVocdocument", _
                                "VOCDOCUMENT", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReasonRemoved", _
                                "REASONREMOVED", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatusSortValue", _
                                "WICSTATUSSORTVALUE", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecord", _
                                "UPDATERECORD", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 10))
                ' Only CreateDate and ModifyDate pass a FieldTypeEnum value, marking them as the
                ' create and modify stamps; the user ID columns are plain ten-character strings.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 10))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return mappings
        End Function

    End Class
End Namespace
