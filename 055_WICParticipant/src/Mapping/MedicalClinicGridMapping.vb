' Maps four columns of MEDICALCLINIC, the same table MedicalClinicMapping covers in full, leaving
' out lengths, the id generator and the audit columns.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class MedicalClinicGridMapping
    Inherits MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "MEDICALCLINIC"
            .Add(New FieldMapping("AgencyID", "AgencyID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2))
            ' MedicalClinicId carries the True flag here too, but nothing in this mapping
            ' generates its value.
            .Add(New FieldMapping("MedicalClinicId", "MedicalClinicId", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER))
            .Add(New FieldMapping("MedicalClinicName", "MedicalClinicName", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2))            
            .Add(New FieldMapping("IsActive", "ACTIVE", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2))            
        End With

        Return mappings
    End Function
End Class
End Namespace
