' Builds the field mapping for the HEALTHNOTE table, including how a new NoteId is produced on
' insert. GetMappings first creates a ValueGenerator that calls a stored procedure when a row is
' inserted and writes the result back to the NoteId property. It attaches that generator to the
' NoteId mapping, then adds the text, date, code and audit columns.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common.Utilities

Namespace Mapping

    ''' <summary>
    ''' Provides Field Mapping for the HEALTHNOTE table 
    ''' </summary>
    Public Class HealthnoteMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Provides the Mapping Fields for the HEALTHNOTE table 
        ''' </summary>
        ''' <returns>DRALENIA.BPDS.DataAccess.FieldMappings object</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim fieldMappings As New FieldMappings With { _
                .TableName = "HEALTHNOTE"}

            ' The generator is rebuilt on every call. By chooses a stored procedure, On limits it
            ' to inserts, and OutputPropertyName names the property that receives the result.
            Dim valGenObj As New ValueGenerator With { _
                .By = ValueGenerator.Method.StoredProcedure, _
                .Function = "GetNextParticipantConsignmentId", _
                .On = ValueGenerator.Mode.Insert, _
                .OutputPropertyName = "NoteId"}
            ' GetMachineId is evaluated each time GetMappings runs, so each call captures the
            ' machine id current at that moment.
            valGenObj.Parameters.Add("MachineId", GetMachineId())
            ' This parameter shares its name with OutputPropertyName and is added with an empty
            ' value.
            valGenObj.Parameters.Add("NoteId", "")

            ' Passing valGenObj in place of a field-type tag ties the generator to this key
            ' column, the only entry here passed True as the third argument.
            fieldMappings.Add(New FieldMapping("NoteId", "NOTEID", True, "Int32", DataType.Decimal, 0, valGenObj))
            fieldMappings.Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
            fieldMappings.Add(New FieldMapping("Text", "NOTETEXT", False, "String", DataType.String))      ' Length property not specified so 
            ' length is returned from the database
            fieldMappings.Add(New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.DateTime))
            fieldMappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20))
            fieldMappings.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            fieldMappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            fieldMappings.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            fieldMappings.Add(New FieldMapping("TypeCode", "NOTETYPE", False, "String", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
            ' IsProtected is a Boolean property stored in a one-character String column, the same
            ' pattern the GSCONTROL flags use.
            fieldMappings.Add(New FieldMapping("IsProtected", "PROTECTED", False, "Boolean", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("ApplicationAreaCode", "APPLICATIONAREACD", False, "String", DataType.String, 3))
            fieldMappings.Add(New FieldMapping("NoteSubjectID", "NOTESUBJECTID", False, "String", DataType.String, 10))
            Return fieldMappings
        End Function      ' GetMappings()
    End Class

End Namespace
