' Builds the field mapping set for V_XFER_HISTORY: state WIC ID, first and last name and middle
' initial, XferFrom and XferTo text, staff ID, and an effective date and time. Each call to the
' shadowing GetMappings returns a new FieldMappings object, so adding to the result changes only
' that caller's set. Every field's third argument is False here, StateWicId included, unlike the
' WaitingList mapping.
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping

    Public Class XferHistoryListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                '------------------------------------------------------------------------------
                '   Initialize.
                '------------------------------------------------------------------------------
                .TableName = "V_XFER_HISTORY"

                '------------------------------------------------------------------------------
                '   Add fields.
                '------------------------------------------------------------------------------
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", _
                                "STATEWICID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstName", _
                                "FIRSTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastName", _
                                "LASTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 25))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MiddleInitial", _
                                "MIDDLEINITIAL", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                ' XferFrom and XferTo allow 102 characters, far wider than any other string field
                ' in this set.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("XferFrom", _
                                "XFERFROM", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 102))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("XferTo", _
                                "XFERTO", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 102))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StaffId", _
                                "STAFFID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20))
                ' EffectiveDate uses the constructor overload with no length argument, where the
                ' other date mappings pass 0.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EffectiveDate", _
                                "EFFECTIVEDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date))
                ' The time of day is kept apart from EffectiveDate as an eight-character string
                ' rather than a Date.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EffectiveTime", _
                                "EFFECTIVETIME", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 8))
            End With
            Return mappings
        End Function
    End Class
End Namespace
