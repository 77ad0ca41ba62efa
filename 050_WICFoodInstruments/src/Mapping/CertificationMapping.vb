' Describes, for the data-access library, how each Certification property lines up with a
' CERTCONTACT column, with its declared type, width and any audit role. The shared GetMappings
' builds that description, and the class holds no state of its own.
Namespace Mapping

    ''' <summary>
    ''' Maps Certification to CERTCONTACT: the id, assigned priority and dates of a
    ''' participant's certification.
    ''' </summary>
    Friend Class CertificationMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Builds a fresh FieldMappings on every call, so a caller that changes the returned
        ''' collection does not affect later callers.
        ''' </summary>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            With mappings
                .TableName = "CERTCONTACT"
                ' CertificationId is the only entry passed True in the third argument, which makes
                ' it the sole key field of this mapping.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertificationId", "CERTIFICATIONID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0))
                ' STATEWICID is declared as 8 characters wide, while the integer and date entries
                ' pass a width of 0.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Chars, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StartDate", "CERTSTARTDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EffectiveDate", "CERTEFFECTIVEDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EndDate", "CERTENDDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TerminationDate", "CERTTERMDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IneligibleDate", "CERTINELIGIBLEDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AssignedPriorityCode", "CERTASSIGNEDPRIORITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.Chars, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AssignedSubpriorityCode", "CERTASSIGNEDSUBPRIORITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.Chars, 1))
                ' Only CreateDate carries a FieldTypeEnum tag here, and this table maps no
                ' create-user or modify columns.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            End With

            Return mappings
        End Function

    End Class

End Namespace
