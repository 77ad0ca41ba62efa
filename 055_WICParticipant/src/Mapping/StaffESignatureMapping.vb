' Maps staff electronic signatures per certification to CERTSTAFFESIGN, with CertificationID as
' the only entry passed True. The StaffID property reads the USERID column, and CSignature is
' given Integer.MaxValue as its size.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class StaffESignatureMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings

        Dim map As New FieldMappings
        With map
            .TableName = "CERTSTAFFESIGN"
            .Add(New FieldMapping("CertificationID", "CERTIFICATIONID", True, "Int32", DataType.Int32, 10))
            .Add(New FieldMapping("StaffID", "USERID", False, "String", DataType.String, 20))
            .Add(New FieldMapping("CSignature", "CSIGNATURE", False, "String", DataType.String, Integer.MaxValue))

            ' Audit columns here are named CREATEDUSERID and CREATEDDTTM rather than CREATEUSERID
            ' and CREATEDTTM as in the other maps, while the property names stay the same.
            .Add(New FieldMapping("CreateUserID", "CREATEDUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDttm))
            .Add(New FieldMapping("ModifyUserID", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDttm))

        End With

        Return map
    End Function

End Class
End Namespace
