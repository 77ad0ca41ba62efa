' Maps applicant properties to the APPLICANT table's columns and returns a new FieldMappings on
' each call. The list ends with four audit entries tagged by FieldTypeEnum.
#Region " Imports "

Imports DRALENIA.BPDS.DataAccess

#End Region

Namespace Mapping

    ''' <summary>
    ''' Models the database mapping for APPLICANT 
    ''' </summary>    
    ''' <remarks></remarks>
    Public Class ApplicantMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        '''  Returns the field mappings
        ''' </summary>
        ''' <returns>FieldMappings</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As FieldMappings

            Dim map As New FieldMappings
            With map
                .TableName = "APPLICANT"
                ' ApplicantId is the only entry passed True as the third argument. Unlike the
                ' other Int32 entries flagged True in these mappings, it carries a size of 9.
                .Add(New FieldMapping("ApplicantId", "APPLICANTID", True, "Int32", DataType.DbInt, 9))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.DbString, 6))
                ' The two date fields pass an explicit size of 0, as the audit dates do.
                .Add(New FieldMapping("WaitingListDate", "WAITINGLISTDATE", False, "Date", DataType.DbDate, 0))
                .Add(New FieldMapping("ApplicationSentDate", "APPLICATIONSENTDATE", False, "Date", DataType.DbDate, 0))
                .Add(New FieldMapping("UpdateRecord", "UPDATERECORD", False, "String", DataType.DbString, 1))
                ' The property is spelled CreatedUserId here, while the appeal mapping names the
                ' same column CreateUserId. Code that looks properties up by name must use this
                ' spelling.
                .Add(New FieldMapping("CreatedUserId", "CREATEUSERID", False, "String", DataType.DbString, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateTimeStamp))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.DbString, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyTimeStamp))
            End With

            Return map

        End Function

    End Class

End Namespace
